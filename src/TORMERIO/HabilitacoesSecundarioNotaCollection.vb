' Removes in place each HabilitacoesSecundarioNota whose property fails an equality condition in
' the list's wheres, and returns the same list.
Imports SubSonic

Namespace LorroTix.TORMERIO
<Serializable()> _
Public Class HabilitacoesSecundarioNotaCollection
    Inherits ActiveList(Of HabilitacoesSecundarioNota, HabilitacoesSecundarioNotaCollection)
    Public Function Filter() As HabilitacoesSecundarioNotaCollection
        ' Walks from the last index down so a Remove does not shift unvisited items; with Count 3,
        ' indexes 2, 1, 0 are checked.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As HabilitacoesSecundarioNota = Me(i)
            For Each test As Where In wheres
                Dim shouldDelete As Boolean = False
                ' Matches the condition's column to a public instance property, ignoring case.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case test.Comparison
                        ' Only Equals conditions can remove; other comparisons keep the item.
                        Case Comparison.Equals
                            If Not Object.Equals(val, test.ParameterValue) Then
                                shouldDelete = True
                            End If
                    End Select
                End If
                If shouldDelete Then
                    Remove(item)
                    ' Once removed, no further conditions are checked for this item.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
End Namespace
