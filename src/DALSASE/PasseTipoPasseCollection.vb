' Holds a list of PasseTipoPasse records and can prune it in place against the list's stored where
' clauses, keeping only items whose properties equal the clause values.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable()> _
Public Class PasseTipoPasseCollection
    Inherits ActiveList(Of PasseTipoPasse, PasseTipoPasseCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As PasseTipoPasseCollection
        ' Walks backwards so that removing an item never shifts an index still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PasseTipoPasse = Me(i)
            For Each whereClause As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                ' Matches the clause column to a public instance property by name, ignoring case.
                Dim _property As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If _property.CanRead Then
                    Dim val As Object = _property.GetValue(item, Nothing)
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, whereClause.ParameterValue) Then
                                shouldRemove = True
                            End If
                            Exit Select
                        ' Comparisons other than Equals never remove an item.
                        Case Else
                            Exit Select
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' One failing clause is enough to remove the item, so the remaining clauses
                    ' are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
