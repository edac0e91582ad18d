' Strongly typed SubSonic list whose Filter method prunes items in place, keeping only those whose
' public properties satisfy every condition stored in the list's wheres.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the TabelaBonificacoesDeficiencium class.
''' </summary>
<Serializable()> _
Public Class TabelaBonificacoesDeficienciumCollection
    Inherits ActiveList(Of TabelaBonificacoesDeficiencium, TabelaBonificacoesDeficienciumCollection)
    
    Public Function Filter() As TabelaBonificacoesDeficienciumCollection
        ' Walks backward so removing an item only shifts indices already visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TabelaBonificacoesDeficiencium = Me(i)
            For Each Where As [Where] In Me.wheres
                Dim remove As Boolean = False
                ' Column names match property names regardless of case.
                Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                
                If p.CanRead Then
                    Dim value As Object = p.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        
                        ' Only equality is tested, and Object.Equals treats two Nothing values as
                        ' equal.
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(value, Where.ParameterValue) Then remove = True
                    End Select
                End If
                
                If remove Then
                    ' One failed condition drops the item, and its remaining conditions are
                    ' skipped.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns this same instance, already pruned.
        Return Me
    End Function
    
End Class

End Namespace
