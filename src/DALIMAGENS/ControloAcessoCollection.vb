' Gives ControloAcesso rows a SubSonic list type whose Filter narrows already loaded rows in place
' by the inherited where conditions. It removes each row whose property, found by case-insensitive
' name, fails an Equals condition.
Imports SubSonic

Namespace LorroTix.DALIMAGENS
'''<summary>
''' Controller class for [ControloAcesso]
''' </summary>
<System.Serializable()> _
Public Class ControloAcessoCollection
    Inherits ActiveList(Of ControloAcesso, ControloAcessoCollection)

    Public Sub New()
        'Do nothing
    End Sub

    Public Function Filter() As ControloAcessoCollection
        ' Runs backward so removals do not shift unvisited rows. Exit For stops after one removal,
        ' so a row is removed only once.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ControloAcesso = Me(i)
            For Each w As SubSonic.Where In Me.wheres
                Dim removeItem As Boolean = False
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
