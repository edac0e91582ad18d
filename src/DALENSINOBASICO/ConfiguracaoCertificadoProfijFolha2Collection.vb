' Trims this list in place to the items whose properties equal every Equals condition in wheres,
' matching each column to a property through reflection.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable>
Public Class ConfiguracaoCertificadoProfijFolha2Collection
    Inherits ActiveList(Of ConfiguracaoCertificadoProfijFolha2, ConfiguracaoCertificadoProfijFolha2Collection)
    Public Sub New()
    End Sub

    Public Function Filter() As ConfiguracaoCertificadoProfijFolha2Collection
        ' Walking backward means a removal never shifts the indices still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ConfiguracaoCertificadoProfijFolha2 = Me(i)
            For Each t As Where In wheres
                Dim removeItem As Boolean = False
                ' Case is ignored, so a column named "ID" finds a property named Id.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(t.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions remove items; any other comparison keeps them.
                    Select Case t.Comparison
                        Case Comparison.Equals
                            If (Not Object.Equals(val, t.ParameterValue)) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' The item is already removed, so its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        ' Returns this same list, now trimmed.
        Return Me
    End Function

End Class
End Namespace
