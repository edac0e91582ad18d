' Prunes the already loaded list in place against its stored where conditions, reading each
' condition's column as a case-insensitive public property via reflection and dropping items that
' fail an Equals comparison.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable>
Public Class SumarioApagadoModuloCollection
    Inherits ActiveList(Of SumarioApagadoModulo, SumarioApagadoModuloCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As SumarioApagadoModuloCollection
        ' Walking backwards keeps the indices of unvisited items stable as items are removed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As SumarioApagadoModulo = Me(i)
            For Each whereItem As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propertyValue As Object = pi.GetValue(item, Nothing)
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            ' Only Equals conditions can remove an item, and Object.Equals counts
                            ' two Nothing values as a match.
                            If Not Object.Equals(propertyValue, whereItem.ParameterValue) Then shouldRemove = True
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' Once removed, the item's remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        ' The same instance is returned, so calls can be chained.
        Return Me
    End Function

End Class
End Namespace
