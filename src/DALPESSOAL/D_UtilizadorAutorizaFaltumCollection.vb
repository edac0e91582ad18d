' Holds a list of D_UtilizadorAutorizaFaltum records and prunes it in memory against the list's
' Where conditions. Each condition's column name is matched to a public property by reflection,
' ignoring case, and Filter returns the same list it changed.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class D_UtilizadorAutorizaFaltumCollection
    Inherits ActiveList(Of D_UtilizadorAutorizaFaltum, D_UtilizadorAutorizaFaltumCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As D_UtilizadorAutorizaFaltumCollection
        ' Walks backwards so that removing item i leaves the indexes still to visit unchanged.
        ' Only Equals conditions can remove an item.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As D_UtilizadorAutorizaFaltum = Me(i)
            For Each w As Where In Me.wheres
                Dim remove As Boolean = False
                Dim columnValue As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If columnValue.CanRead Then
                    Dim val As Object = columnValue.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                        Case Else
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
