' Prunes this list in place, using reflection to read each item's named property and drop items
' failing the collection's stored conditions.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the RestricoesNumeroTurmaBloco class.
''' </summary>
<Serializable()> _
Public Class RestricoesNumeroTurmaBlocoCollection
    Inherits ActiveList(Of RestricoesNumeroTurmaBloco, RestricoesNumeroTurmaBlocoCollection)
    Public Sub New()
    End Sub
    Public Function Filter() As RestricoesNumeroTurmaBlocoCollection
        ' Walks backwards so removing the current item does not shift indexes still to visit.
        For i As Integer = Me.Count - 1 To 0 Step -1

            Dim item As RestricoesNumeroTurmaBloco = Me(i)

            For Each whereItem As Where In Me.wheres
                Dim removeItem As Boolean = False
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only equality conditions are checked; other comparisons keep the item.
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, whereItem.ParameterValue) Then
                                removeItem = True
                            End If
                        Case Else
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' Stops checking once the item is gone, so it is removed only once.
                    Exit For
                End If
            Next whereItem
        Next
        ' Returns this same instance, already filtered.
        Return (Me)
    End Function
End Class
End Namespace
