' Prunes the already-loaded EmailLog items in place against the list's where clauses, reading each
' named property by reflection. Only Equals clauses remove items, and the same instance is
' returned.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.TORMERIO
''' <summary>
''' A collection of EmailLog objects
''' </summary>
<Serializable()> _
Public Class EmailLogCollection
    Inherits ActiveList(Of EmailLog, EmailLogCollection)

    Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>EmailLogCollection</returns>
    Public Function Filter() As EmailLogCollection
        ' Walks from the last index down, so removing the current item leaves the indices still to
        ' visit unchanged.
        Dim i As Integer = Me.Count - 1
        Do While i >= 0
            Dim item As EmailLog = Me.Item(i)
            For Each Where As Where In Me.wheres
                Dim match As Boolean = False
                ' Column names match public instance properties ignoring case.
                Dim propertyInfo__1 As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propertyInfo__1.CanRead Then
                    Dim val As Object = propertyInfo__1.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' An item is dropped when its value differs, e.g. 5 against 7, so
                            ' survivors equal every Equals clause.
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                match = True
                            End If
                    End Select
                End If
                If match Then
                    Me.Remove(item)
                    ' Stops checking clauses once removed, so an item is never removed twice.
                    Exit For
                End If

            Next
            i -= 1
        Loop
        ' Returns this same, now reduced list rather than a copy.
        Return Me
    End Function

End Class

End Namespace
