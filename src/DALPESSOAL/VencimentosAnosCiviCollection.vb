' Narrows this in-memory SubSonic ActiveList of DALVENC.VencimentosAnosCivi rows to those matching
' its stored where clauses. It reads each clause's column as a property through reflection and
' removes the rows that fail. Filter changes this list in place and returns it.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable>
Public Class VencimentosAnosCiviCollection
    Inherits ActiveList(Of DALVENC.VencimentosAnosCivi, VencimentosAnosCiviCollection)

    Public Function Filter() As VencimentosAnosCiviCollection
        ' Walking backwards keeps the indices of unvisited rows valid after Remove shifts later
        ' rows down.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DALVENC.VencimentosAnosCivi = Me(i)
            For Each whereItem As Where In Me.wheres
                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If pi.CanRead Then
                    Dim propValue As Object = pi.GetValue(item, Nothing)
                    ' Only Equals clauses can remove a row; any other comparison leaves it in
                    ' place.
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(propValue, whereItem.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    ' Once a row is removed, its remaining clauses are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
