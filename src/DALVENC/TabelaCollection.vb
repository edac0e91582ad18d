' Narrows a list of Tabela records in place to those meeting its Equals conditions, reading each
' record's public property named by the condition's column through reflection.
Imports SubSonic

Namespace LorroTix.DALVENC

<Serializable> _
Public Class TabelaCollection
    Inherits ActiveList(Of Tabela, TabelaCollection)
    Public Sub New()

    End Sub

    Public Function Filter() As TabelaCollection
        ' Walks backwards so that removing an item never shifts the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Tabela = Me(i)
            For Each whereItem As [Where] In wheres
                Dim match As Boolean = False
                Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If p.CanRead Then
                    Dim itemValue As Object = p.GetValue(item, Nothing)
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            ' The flag marks a mismatch; a condition of 5 against a value of 7
                            ' removes the item.
                            If Not Object.Equals(itemValue, whereItem.ParameterValue) Then
                                match = True
                            End If
                            Exit Select
                    End Select
                End If

                If match Then
                    Me.Remove(item)
                    ' One failed condition is enough, so the remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        ' Returns this same, now reduced, instance.
        Return Me
    End Function
End Class


End Namespace
