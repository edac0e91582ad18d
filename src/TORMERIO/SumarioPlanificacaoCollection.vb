' Holds SumarioPlanificacao items and prunes them in place, reading each item's properties by
' reflection and removing those that fail the inherited wheres conditions.
Imports SubSonic
Imports System.Reflection

Namespace LorroTix.TORMERIO
#Region "Collection Class"
''' <summary>
''' SumarioPlanificacao Collection Class
''' </summary>
<Serializable()> _
Public Class SumarioPlanificacaoCollection
    Inherits ActiveList(Of SumarioPlanificacao, SumarioPlanificacaoCollection)
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Service Namespace This is a holder for any set methods that we applied to the collection
    ''' </summary>
    Public Function Filter() As SumarioPlanificacaoCollection
        ' Walks backward so that removing an item never shifts the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As SumarioPlanificacao = Me(i)
            For Each column As SubSonic.Where In wheres
                Dim IsMatch As Boolean = False
                Dim prop As PropertyInfo = item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case column.Comparison
                        Case Comparison.Equals
                            ' Only Equals conditions can remove an item: it is flagged when its
                            ' value differs from the condition's value, and other comparisons keep
                            ' it.
                            If Not Object.Equals(val, column.ParameterValue) Then IsMatch = True
                    End Select
                End If
                If IsMatch Then
                    Me.Remove(item)
                    ' Once the item is removed, its remaining conditions are not checked.
                    Exit For
                End If
            Next
        Next
        ' Returns this same collection, now pruned, rather than a copy.
        Return Me
    End Function

End Class
#End Region
End Namespace
