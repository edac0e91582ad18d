' Narrows the collection in place to the items whose properties equal the values of its inherited
' where clauses, then returns that same collection so calls can chain.
Imports System
Imports System.ComponentModel.DataAnnotations
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALENSINOBASICO
''' <summary>
	''' Strongly-typed collection for the ParametroAvaliacao class.
	''' </summary>
	<Serializable()> _
	Public Class ParametroAvaliacaoCollection
		Inherits ActiveList(Of ParametroAvaliacao, ParametroAvaliacaoCollection)
		Public Sub New()
		End Sub
		
		Public Function Filter() as ParametroAvaliacaoCollection
            ' Walks from the last index down so removing an item never shifts indices still to
            ' visit; with five items, removing index 3 leaves 0 to 2 in place.
            for i as Integer = Me.Count - 1 To 0 Step -1
                Dim item as ParametroAvaliacao =  Me.Item(i)
                For Each Where As Where In wheres
		            Dim isMatch As Boolean = False
		            
		            ' Matches the clause's column name to a public instance property regardless of
		            ' case.
		            Dim p As PropertyInfo = item.GetType().GetProperty(Where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If p.CanRead Then
                        Dim colValue As Object = p.GetValue(item, Nothing)
                        Select Case Where.Comparison
                            Case SubSonic.Comparison.Equals
                                ' A differing value marks the item for removal; clauses using any
                                ' other comparison leave it kept.
                                If Not Object.Equals(colValue, Where.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If
                    
                    If isMatch Then
                        Me.Remove(item)
                        ' Stops at the first failing clause so a removed item is never removed
                        ' again.
                        Exit For
                    End If
                Next
        Next
        ' Returns this same, now reduced instance, not a copy.
        Return Me
        End Function
	End Class
	
End Namespace
