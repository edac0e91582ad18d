' Holds RequisicaoFundosValore records as a SubSonic ActiveList and adds Filter, which narrows the
' loaded items in memory against the list's own where clauses instead of querying again; it
' returns the same, now shorter, list.
Imports SubSonic

Namespace LorroTix.DALVENC
'''<summary>
''' Strongly-typed collection for the RequisicaoFundosValore class.
'''</summary>
<Serializable()> _
Public Class RequisicaoFundosValoreCollection
    Inherits ActiveList(Of RequisicaoFundosValore, RequisicaoFundosValoreCollection)
    Public Sub New()

    End Sub

    Public Function Filter() As RequisicaoFundosValoreCollection
        ' Walks backwards so removing item i leaves indices 0 to i-1 unchanged; only Equals wheres
        ' are tested, and an item unequal on any one of them is removed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RequisicaoFundosValore = Me(i)
            For Each w As Where In Me.wheres
                Dim isMatch As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propVal As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(propVal, w.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
