' Holds a SubSonic active list of VencRemunComplementare records, and Filter prunes it in memory,
' dropping each item whose property fails an equality condition in the inherited wheres list.
Imports SubSonic

Namespace LorroTix.DALVENC
<Serializable()>
Public Class VencRemunComplementareCollection
    Inherits ActiveList(Of VencRemunComplementare, VencRemunComplementareCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As VencRemunComplementareCollection
        ' Walks backwards so removing an item leaves unvisited indexes unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencRemunComplementare = Me(i)
            For Each Where As Where In wheres
                Dim remove As Boolean = False
                Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    ' Only Equals is applied, so other comparisons never remove an item.
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Skips the removed item's remaining conditions.
                    Exit For
                End If
            Next
        Next
        ' Returns the same reduced list, so calls can chain.
        Return Me
    End Function

End Class
End Namespace
