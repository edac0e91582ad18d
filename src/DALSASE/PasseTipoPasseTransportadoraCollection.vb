' Adds to a SubSonic ActiveList of PasseTipoPasseTransportadora records a Filter method. Filter
' prunes the loaded items in memory against the list's own where clauses and returns the same
' list.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable()> _
Public Class PasseTipoPasseTransportadoraCollection
    Inherits ActiveList(Of PasseTipoPasseTransportadora, PasseTipoPasseTransportadoraCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As PasseTipoPasseTransportadoraCollection
        ' Walking backwards means removing item i never shifts the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PasseTipoPasseTransportadora = Me(i)
            For Each whereClause As Where In Me.wheres
                Dim removeItem As Boolean = False
                ' The property is matched to the where clause's column name without regard to
                ' case.
                Dim prop As System.Reflection.PropertyInfo = item.GetType.GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim test As Object = prop.GetValue(item, Nothing)
                    ' Only Equals clauses can remove an item; any other comparison leaves it in
                    ' the list.
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            removeItem = Not Object.Equals(test, whereClause.ParameterValue)
                    End Select
                End If
                ' One failed clause is enough to remove the item, so kept items match every Equals
                ' clause.
                If removeItem Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
