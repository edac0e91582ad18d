' Supplies the ActiveList collection type for PermissoesExtraUtilizador records. Its Filter
' re-checks the collection's Equals conditions against items already in memory and removes those
' that do not match.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web

Namespace LorroTix.DALPESSOAL
	
	''' <summary>
	''' Strongly-typed collection for the PermissoesExtraUtilizador class.
	''' </summary>
    <Serializable()> _
	Public Class PermissoesExtraUtilizadorCollection
	    Inherits ActiveList(Of PermissoesExtraUtilizador, PermissoesExtraUtilizadorCollection)
        
		Public Function Filter() As PermissoesExtraUtilizadorCollection
            ' Iterates backwards so removing the current item leaves the indexes still to be
            ' visited unchanged.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PermissoesExtraUtilizador = Me(i)
                
                For Each col As SubSonic.Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' Case-insensitive lookup lets a database column name find the property
                    ' spelled the same in any case.
                    Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If p.CanRead Then
                        Dim itemValue As Object = p.GetValue(item, Nothing)
                        
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Boxed comparison, so a parameter of a different numeric type
                                ' than the property never matches, and the item is removed.
                                If Not (Object.Equals(itemValue, col.ParameterValue)) Then
                                        shouldRemove = True
                                End If
                            ' Only Equals conditions can remove an item; other comparisons leave
                            ' it in place.
                            Case Else
                            
                        End Select
                    End If
                    If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                    End If
                Next
            Next
            Return Me
        End Function
		
	End Class
	
End Namespace
