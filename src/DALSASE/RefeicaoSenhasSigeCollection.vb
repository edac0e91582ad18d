' Narrows an already loaded SubSonic list of RefeicaoSenhasSige records in memory, dropping each
' item whose property fails an Equals where clause.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable()>
Public Class RefeicaoSenhasSigeCollection
    Inherits ActiveList(Of RefeicaoSenhasSige, RefeicaoSenhasSigeCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As RefeicaoSenhasSigeCollection
        ' Walks backwards so removing the current item leaves the indices still to visit
        ' unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RefeicaoSenhasSige = Me(i)
            Dim shouldRemove As Boolean

            For Each w As Where In Me.wheres
                shouldRemove = False
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim columnValue As Object = pi.GetValue(item, Nothing)
                    ' Only Equals clauses are tested; under any other comparison the item is kept.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Object.Equals(columnValue, w.ParameterValue) Then
                            Else
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' One failed clause is enough, so the remaining clauses are skipped for this
                    ' item.
                    Exit For
                End If
            Next
        Next
        ' Returns this same list, changed in place.
        Return Me
    End Function

End Class
End Namespace
