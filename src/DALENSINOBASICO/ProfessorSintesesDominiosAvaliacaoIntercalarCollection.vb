' Prunes this SubSonic list of assessment rows in place against the collection's wheres
' conditions. A row survives only if, for each Equals condition, its property of that column name
' holds a value equal to the condition's parameter.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class ProfessorSintesesDominiosAvaliacaoIntercalarCollection
    Inherits ActiveList(Of ProfessorSintesesDominiosAvaliacaoIntercalar, ProfessorSintesesDominiosAvaliacaoIntercalarCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As ProfessorSintesesDominiosAvaliacaoIntercalarCollection
        ' Walks backwards so removing the current row does not shift the indexes still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim visadaCollection As ProfessorSintesesDominiosAvaliacaoIntercalar = Me(i)
            For Each column As Where In wheres
                Dim remove As Boolean = False
                ' The lookup ignores case, so a condition's column name must match a public
                ' instance property only by spelling.
                Dim ColumnProperty As Reflection.PropertyInfo = _
                visadaCollection.GetType().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If ColumnProperty.CanRead Then
                    Dim value As Object = ColumnProperty.GetValue(visadaCollection, Nothing)
                    ' Only Equals conditions can mark a row for removal; any other comparison
                    ' leaves the row in place.
                    Select Case column.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, column.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(visadaCollection)
                    ' Stops checking further conditions once the row is gone, so each row is
                    ' removed at most once.
                    Exit For
                End If
            Next
        Next
        ' Returns this same, now reduced, list rather than a new one.
        Return Me
    End Function

End Class
End Namespace
