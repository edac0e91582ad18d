' Holds a list of MonitorEmpresa records and can prune it in memory against the list's where
' clauses. Reflection reads the property named by each clause's column.
Imports System.Data
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' Strongly-typed collection for the MonitorEmpresa class.
''' </summary>
<Serializable()> _
Public Class MonitorEmpresaCollection
    Inherits ActiveList(Of MonitorEmpresa, MonitorEmpresaCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Walks the list backwards so removals do not shift items not yet visited. An item is dropped
    ''' when any Equals clause differs from its property value, other comparisons never remove
    ''' anything, and the same collection is returned.
    ''' </summary>
    Public Function Filter() As MonitorEmpresaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As MonitorEmpresa = Me(i)
            For Each wh As Where In wheres
                Dim found As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Filter = Me
    End Function
End Class

End Namespace
