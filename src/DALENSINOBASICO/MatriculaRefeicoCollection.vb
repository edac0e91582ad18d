' Holds a SubSonic ActiveList of MatriculaRefeico records, and Filter prunes the loaded items in
' memory against the list's where clauses. It matches each clause's column name to a public
' instance property by case-insensitive reflection.
Imports LorroTix.DALENSINOBASICO
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    <Serializable>
    Public Class MatriculaRefeicoCollection
        Inherits ActiveList(Of MatriculaRefeico, MatriculaRefeicoCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As MatriculaRefeicoCollection
            ' Walks backward so removing the current item does not shift indexes that are still to
            ' be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim c As MatriculaRefeico = Me(i)
                For Each w As Where In wheres
                    Dim remove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo
                    pi = c.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(c, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Only Equals comparisons are applied; an item that fails any one
                                ' clause is removed and its remaining clauses are skipped.
                                If Not Object.Equals(val, w.ParameterValue) Then remove = True
                        End Select
                    End If
                    If remove Then
                        Me.Remove(c)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance, now pruned, so calls can be chained.
            Return Me
        End Function

    End Class
End Namespace
