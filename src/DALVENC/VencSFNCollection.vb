' Holds VencSFN records as a SubSonic active list; Filter removes, in place, each item that fails
' an Equals condition from the list's where clauses.
Imports SubSonic

Namespace LorroTix.DALVENC
<Serializable()>
Public Class VencSFNCollection
    Inherits ActiveList(Of VencSFN, VencSFNCollection)
    Public Function Filter() As VencSFNCollection
        ' Walks backward so removing an item doesn't shift the indexes still to visit.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencSFN = Me(i)
            For Each Where As Where In wheres
                Dim remove As Boolean = False
                Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propertyInfo.CanRead Then
                    Dim val0 As Object = propertyInfo.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' Only Equals conditions can mark an item; other comparisons keep it.
                            remove = Not Object.Equals(val0, Where.ParameterValue)
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition is enough, so the item's remaining conditions are
                    ' skipped.
                    Exit For
                End If
            Next
        Next
        ' Returns this same, now smaller, instance.
        Return Me
    End Function
End Class
End Namespace
