' Holds a list of PessoalDescendente records and narrows it in memory. Filter checks each item
' against the list's stored where conditions, read by reflection, and removes the items that fail,
' changing the list in place.
Imports SubSonic

Namespace LorroTix.DALPESSOAL

	<System.Serializable()> _
	Public Class PessoalDescendenteCollection
		Inherits ActiveList(Of PessoalDescendente, PessoalDescendenteCollection)
		
		Public Sub New()
		End Sub
		
		Public Function Filter() As PessoalDescendenteCollection
            ' Walks backwards so that removing item i does not shift the positions of the items
            ' still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalDescendente = Me(i)
                For Each whereItem As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' Finds the property whose name matches the condition's column name, ignoring
                    ' case, so "fk_pessoal" still matches Fk_Pessoal.
                    Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If propInfo.CanRead Then
                        Dim val As Object = propInfo.GetValue(item, Nothing)
                        ' Only Equals comparisons are evaluated; any other comparison leaves
                        ' shouldRemove False, so it never removes an item.
                        Select Case whereItem.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, whereItem.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If

                    If shouldRemove Then
                        Me.Remove(item)
                        ' Stops checking conditions once the item is removed, so it is not tested
                        ' or removed again.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance so calls can be chained; the original contents are not
            ' kept.
            Return Me
        End Function
		
	End Class

End Namespace
