' Holds a list of Remun1Falta items whose Filter removes, in place, each item failing any Equals
' condition in the inherited wheres, reading the named column through a case-insensitive reflected
' property.
Imports SubSonic

Namespace LorroTix.DALVENC
<Serializable()>
Public Class Remun1FaltaCollection
    Inherits ActiveList(Of Remun1Falta, Remun1FaltaCollection)

    Function Filter() As Remun1FaltaCollection
        ' Walks backward so removals don't shift the indexes still to visit.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Remun1Falta = Me(i)
            For Each w As Where In wheres

                Dim shouldRemove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals is tested; any other comparison keeps the item.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, w.ParameterValue) Then
                                shouldRemove = True
                            End If
                            Exit Select
                    End Select
                End If

                If shouldRemove Then
                    Remove(item)
                    ' One failing condition is enough, so the remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        ' Returns this same list, not a copy.
        Return Me
    End Function

End Class
End Namespace
