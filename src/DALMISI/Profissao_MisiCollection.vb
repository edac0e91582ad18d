' A typed SubSonic list of Profissao_Misi records. Its Filter method removes, in place, each
' record that fails any Equals condition in the inherited wheres collection. It walks backward so
' removals do not skip items, and it returns the same list.
Option Strict Off
Option Explicit On
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALMISI
	'''	<summary>
	''' Strongly-typed collection for the Profissao_Misi class.
	''' </summary>
	<Serializable()> _
	Public Class Profissao_MisiCollection
		Inherits ActiveList(Of Profissao_Misi, Profissao_MisiCollection)
		Public Sub New()
		End Sub
		
		Public Function Filter() As Profissao_MisiCollection
		    For i As Integer = Me.Count - 1 To 0 Step - 1
		        Dim item As Profissao_Misi = Me(i)
		        ' Only Equals conditions are checked. After an item is removed, Exit For skips its
		        ' remaining conditions.
		        For Each filterWhere As [Where] In Me.wheres
		            
		            Dim shouldRemove As Boolean = False
		            
		            ' The column name must match a property name apart from case, because the
		            ' lookup is case-insensitive.
		            Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(filterWhere.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
		            If prop.CanRead
		            
		                Dim [value] As Object = prop.GetValue(item, Nothing)
		            
		                Select Case filterWhere.Comparison
		                    Case Comparison.Equals
		                        ' Object.Equals compares type as well as value, so an Integer
		                        ' property against a Long parameter is unequal and the item is
		                        ' removed.
		                        If (Object.Equals([value], filterWhere.ParameterValue)) = False
		                            shouldRemove=True
		                        End If
		                End Select
		            
		            End If
		            
		            If shouldRemove Then
		                Me.Remove(item)
		                Exit For
		            End If
		            
		        Next filterWhere
		    Next
		    Return Me
		End Function
		
	End Class
	
End Namespace
