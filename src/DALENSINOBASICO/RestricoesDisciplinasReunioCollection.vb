' Typed SubSonic list of RestricoesDisciplinasReunio records. Its Filter applies the list's stored
' Where conditions to items already loaded, removing those that fail, instead of querying the
' database.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the RestricoesDisciplinasReunio class.
'''</summary>
<Serializable()> _
Public Class RestricoesDisciplinasReunioCollection
    Inherits ActiveList(Of RestricoesDisciplinasReunio, RestricoesDisciplinasReunioCollection)
    ''' <summary>
    ''' Filters in place and returns the same instance. Only Equals conditions are tested. For
    ''' example, a condition Ativa = True removes items whose Ativa property is False. Other
    ''' comparison kinds never remove anything.
    ''' </summary>
    Public Function Filter() As RestricoesDisciplinasReunioCollection
        ' Walks backwards so removing item i does not shift items still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RestricoesDisciplinasReunio = Me(i)
            For Each wh As Where In Me.wheres
                Dim match As Boolean = False
                ' Each condition's ColumnName is looked up by reflection as a property name on the
                ' item.
                Dim propinfo As PropertyInfo = item.GetType.GetProperty(wh.ColumnName)
                If propinfo.CanRead Then
                    'Get the value from the object
                    Dim objectValue As Object = propinfo.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(objectValue, wh.ParameterValue) Then
                                match = True
                            End If
                    End Select
                End If
                If match Then
                    Me.Remove(item)
                    ' One failing condition is enough, so the loop over conditions stops before
                    ' the removed item is touched again.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
