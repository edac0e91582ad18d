' Filters the collection in place: each item is checked against every stored where clause through
' reflection and dropped on the first failed Equals match.
Namespace LorroTix.DALSASE
    <Serializable()> _
    Public Class RelacaoNecessidadesProdutoCollection
        Inherits SubSonic.ActiveList(Of RelacaoNecessidadesProduto, RelacaoNecessidadesProdutoCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>RelacaoNecessidadesProdutoCollection</returns>
        Public Function Filter() As RelacaoNecessidadesProdutoCollection
            ' Walking indices from the end keeps removals from shifting items not yet visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim obj As RelacaoNecessidadesProduto = Me(i)
                For Each w As SubSonic.Where In wheres
                    Dim bRemove As Boolean = False
                    ' The property is found by the clause's column name, ignoring case.
                    Dim pi As System.Reflection.PropertyInfo = obj.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(obj, Nothing)
                        ' Only Equals clauses are checked, so other comparison kinds never remove
                        ' an item.
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    bRemove = True
                                End If
                        End Select
                    End If
                    ' Once an item is removed, its remaining clauses are skipped.
                    If bRemove Then
                        Me.Remove(obj)
                        Exit For
                    End If
                Next
            Next
            ' The same instance is returned, now trimmed, so callers can chain it.
            Return Me
        End Function

    End Class
End Namespace
