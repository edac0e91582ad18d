' Filters this SubSonic list in memory against its stored where clauses and returns the same list,
' keeping only records that pass every Equals clause.
Imports SubSonic

Namespace LorroTix.TORMERIO
<Serializable>
Public Class MatriculaComportamentoAlunoModuloCollection
    Inherits ActiveList(Of MatriculaComportamentoAlunoModulo, MatriculaComportamentoAlunoModuloCollection)
    Public Function Filter() As MatriculaComportamentoAlunoModuloCollection
        ' Walks backward so removing a record does not shift indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim rec As MatriculaComportamentoAlunoModulo = Me(i)
            For Each comparison As Where In Me.wheres
                Dim isMatch As Boolean = False
                Dim propInfo As System.Reflection.PropertyInfo = rec.GetType().GetProperty(comparison.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim o As Object = propInfo.GetValue(rec, Nothing)
                    Select Case comparison.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Only Equals clauses can reject a record: a value of 3 against a
                            ' parameter of 5 flags it, while other comparison kinds keep it.
                            If Not Object.Equals(o, comparison.ParameterValue) Then isMatch = True

                    End Select
                End If
                If isMatch Then
                    Me.Remove(rec)
                    ' One failed clause removes the record, so its remaining clauses are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
