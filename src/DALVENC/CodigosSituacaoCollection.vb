' Holds a list of CodigosSituacao records that can be narrowed in memory after loading. Filter
' uses reflection to read, on each record, the property named by each where condition. It drops
' records that fail an Equals test and leaves the same list object pruned.
Imports SubSonic

Namespace LorroTix.DALVENC
'''<summary>
''' Strongly-typed collection for the CodigosSituacao class.
'''</summary>
<Serializable()> _
Public Class CodigosSituacaoCollection
    Inherits ActiveList(Of CodigosSituacao, CodigosSituacaoCollection)
    Public Sub New()
    End Sub
    
    ''' <summary>
    ''' Walks backwards so removals do not skip items. Only Equals conditions remove anything;
    ''' others are ignored.
    ''' </summary>
    Public Function Filter() As CodigosSituacaoCollection
        for i As Int32 = Me.Count - 1 to 0 step -1
            Dim item as CodigosSituacao = Me(i)
            For Each col As SubSonic.Where in Me.wheres
                Dim remove As Boolean = false
                Dim pi as System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead
                    Dim val as Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class

End Namespace
