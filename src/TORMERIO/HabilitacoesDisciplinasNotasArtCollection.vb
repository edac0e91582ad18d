' Removes, in place, each item whose property named by a where clause does not equal that clause's
' value, and returns the same collection.
Imports SubSonic

Namespace LorroTix.TORMERIO
<Serializable>
Public Class HabilitacoesDisciplinasNotasArtCollection
    Inherits ActiveList(Of HabilitacoesDisciplinasNotasArt, HabilitacoesDisciplinasNotasArtCollection)

    Sub New()
    End Sub

    Public Function Filter() As HabilitacoesDisciplinasNotasArtCollection
        ' Walking from the last index down means each Remove only shifts items already checked, so
        ' no unvisited item is skipped.
        For lItem As Integer = Me.Count - 1 To 0 Step -1
            Dim loopItem As HabilitacoesDisciplinasNotasArt = Me(lItem)

            For Each column As Where In Me.wheres
                Dim bRemove = False

                ' The property is matched by name without regard to case, so a column name spelled
                ' in another case still finds it.
                Dim propInfo = loopItem.GetType.GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim testVal = propInfo.GetValue(loopItem, Nothing)

                    ' Only Equals clauses can mark an item; clauses with any other comparison
                    ' leave it in place.
                    Select Case column.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(testVal, column.ParameterValue) Then
                                bRemove = True
                            End If
                    End Select
                End If

                If bRemove Then
                    Me.Remove(loopItem)
                    'either way, the item is gone
                    'we know on the first miss that we don't want this item
                    'so let's just bail out
                    Exit For
                End If
            Next
        Next
        ' The returned object is this same list, now reduced, not a new copy.
        Return Me
    End Function

End Class
End Namespace
