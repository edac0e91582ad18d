' Adds an in-memory filter to the SubSonic list of Descritore records that removes items failing
' the Equals conditions in the list's wheres.
Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class DescritoreCollection
    Inherits SubSonic.ActiveList(Of Descritore, DescritoreCollection)

    Public Function Filter() As DescritoreCollection
        ' Walks backwards so that removing an item does not shift indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim tmpDescritore As Descritore = Me(i)
            Dim toRemove As Boolean

            For Each w As SubSonic.Where In Me.wheres
                toRemove = False

                Dim prop As Reflection.PropertyInfo = tmpDescritore.GetType().GetProperty(w.ColumnName)

                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(tmpDescritore, Nothing)

                    ' Only Equals conditions are applied, and other comparisons never remove an
                    ' item.
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                toRemove = True
                            End If
                            Exit Select
                    End Select
                End If

                If toRemove Then
                    ' A single failed condition is enough, so the remaining conditions are
                    ' skipped. The filtered list itself is returned.
                    Me.Remove(tmpDescritore)
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function
End Class
End Namespace
