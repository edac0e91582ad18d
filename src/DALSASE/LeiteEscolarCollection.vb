' Keeps LeiteEscolar records in a SubSonic ActiveList and filters them in memory, removing each
' item whose reflected property fails a where clause.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable>
Public Class LeiteEscolarCollection
    Inherits ActiveList(Of LeiteEscolar, LeiteEscolarCollection)
    Public Sub New()
    End Sub
    Public Function Filter() As LeiteEscolarCollection
        ' Walks backwards so removing an item leaves the unvisited indexes unchanged.
        For i As Integer = Count - 1 To 0 Step -1
            Dim currentItem As LeiteEscolar = Item(i)
            For Each whereClause As Where In wheres
                Dim removeItem As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = currentItem.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(currentItem, Nothing)
                    ' Only Equals comparisons remove items; other comparisons keep them.
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, whereClause.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Remove(currentItem)
                    ' Stops at the first failing clause, so each item is removed once.
                    Exit For
                End If
            Next
        Next
        ' Returns this same, now pruned, collection.
        Return Me
    End Function
End Class
End Namespace
