Imports SubSonic

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the DescontosCGACodSituacaoInfo class.
''' </summary>
<Serializable> _
Public Class DescontosCGACodSituacaoInfoCollection
    Inherits ActiveList(Of DescontosCGACodSituacaoInfo, DescontosCGACodSituacaoInfoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>DescontosCGACodSituacaoInfoCollection</returns>
    Function Filter() As DescontosCGACodSituacaoInfoCollection
        ' Walks from the last index down to 0 so that removing an item does not skip the next one.
        ' Only Comparison.Equals can remove an item.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DescontosCGACodSituacaoInfo = Me(i)
            For Each where As Where In wheres
                Dim remove As Boolean = False
                Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Compares using Object.Equals, so the boxed types must match exactly,
                            ' and a Nothing value matches only a Nothing parameter.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' The items are removed in place, and the same instance is returned.
        Return Me
    End Function

End Class
End Namespace
