' Holds a list of DocenteEmUso records and can prune it in memory. Filter checks each item against
' the collection's where clauses, removes items whose named property fails an Equals clause, and
' returns the same list.
Imports SubSonic

Namespace LorroTix.DALFormacoes

'''<summary>
''' A strongly-typed collection of DocenteEmUso instances.
'''</summary>
<Serializable()> _
Public Class DocenteEmUsoCollection
    Inherits ActiveList(Of DocenteEmUso, DocenteEmUsoCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As DocenteEmUsoCollection
        ' Walks from the last index down, so removing the current item never shifts an item not
        ' yet visited. With 3 items, removing index 2 leaves indices 0 and 1 in place.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DocenteEmUso = Me(i)
            For Each where As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                Dim [property] = item.GetType().GetProperty(where.ColumnName)
                If [property].CanRead Then
                    Dim val = [property].GetValue(item, Nothing)
                    ' Only Equals clauses are acted on; a clause with any other comparison never
                    ' removes an item.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            If (Not Object.Equals(val, where.ParameterValue)) Then
                                remove = True
                            End If
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
End Namespace
