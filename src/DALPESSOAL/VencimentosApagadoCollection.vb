' Removes from this SubSonic ActiveList of VencimentosApagado each row whose property, named by a
' stored where clause, differs from that clause's value. It then hands back the same trimmed list
' rather than a copy.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable>
Public Class VencimentosApagadoCollection
    Inherits ActiveList(Of VencimentosApagado, VencimentosApagadoCollection)

    Public Function Filter() As VencimentosApagadoCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosApagado = Me(i)
            For Each whereItem As Where In Me.wheres
                Dim remove As Boolean = False
                ' The lookup ignores case, so a clause column "ID" matches a property named Id.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If pi.CanRead Then
                    Dim propValue As Object = pi.GetValue(item, Nothing)
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares types, so a boxed Integer 5 does not
                            ' equal a clause value of Long 5, and that row is removed.
                            If Not Object.Equals(propValue, whereItem.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
