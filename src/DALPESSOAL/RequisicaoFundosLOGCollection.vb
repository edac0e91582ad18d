' Keeps a SubSonic list of RequisicaoFundosLOG records and prunes it in memory against the list's
' where conditions.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable()>
Public Class RequisicaoFundosLOGCollection
    Inherits ActiveList(Of RequisicaoFundosLOG, RequisicaoFundosLOGCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As RequisicaoFundosLOGCollection
        ' Runs backwards so removals never shift indices still to visit.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As RequisicaoFundosLOG = Me(i)
            For Each test As Where In wheres
                Dim match As Boolean = False
                ' Lookup ignores case, so column "id" matches property "ID".
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals tests can remove an item.
                    Select Case test.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(value, test.ParameterValue) Then
                                match = True
                            End If
                    End Select
                End If
                If match Then
                    ' One failed test removes the item.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns this same list, filtered in place.
        Return Me
    End Function
End Class
End Namespace
