Imports System.Reflection

Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the Log class.
    ''' </summary>
    <Serializable()> _
    Public Class LogCollection
        Inherits ActiveList(Of Log, LogCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria.  This is an in-memory filter
        ''' </summary>
        ''' <returns>LogCollection</returns>
        Public Function Filter() As LogCollection
            ' Walks backwards so removing an item does not shift the indexes still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Log = Me(i)
                ' Criteria combine as AND: an item is dropped as soon as any Equals criterion
                ' fails.
                For Each where As Where In wheres
                    Dim remove As Boolean = False
                    ' ColumnName must name a public property of Log, matched case-insensitively.
                    Dim p As PropertyInfo = item.GetType().GetProperty(where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        Dim compareResult As Object = p.GetValue(item, Nothing)

                        Select Case where.Comparison
                            Case Comparison.Equals
                                ' Uses the boxed value's own Equals, so the types must match. An
                                ' Integer property compared with a Long or String parameter never
                                ' matches, and the item is removed.
                                If Not Object.Equals(compareResult, where.ParameterValue) Then
                                    remove = True
                                End If
                            ' Any non-equality comparison leaves the item in place.
                            Case Else
                                'the <>, >, >= etc
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Stops checking further criteria once the item is gone.
                        Exit For
                    End If
                Next
            Next
            ' The collection is filtered in place and returned, not copied.
            Return Me
        End Function

    End Class
End Namespace
