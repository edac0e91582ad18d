' Holds DescontosIR records as a SubSonic ActiveList and can prune them in memory against the
' collection's where criteria. Filter walks the items, reads each criterion's column through
' reflection, and removes items whose value differs for an Equals criterion.
Option Explicit On 
Option Strict On
Imports System
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Strongly-typed collection for the DescontosIR class.
    ''' </summary>
    <Serializable()> _
    Public Class DescontosIRCollection
        Inherits ActiveList(Of DescontosIR, DescontosIRCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>DescontosIRCollection</returns>
        Public Function Filter() As DescontosIRCollection
            ' Runs from the last index down, so removing an item does not shift the items still to
            ' be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DescontosIR = Me(i)
                For Each Where As Where In Me.wheres
                    Dim isMatch As Boolean = False
                    ' The lookup ignores case, so a column name that differs from the property
                    ' name only in case still finds the property.
                    Dim pi As Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then

                        Dim propValue As Object = pi.GetValue(item, Nothing)

                        ' Only Equals criteria act: an item is flagged when its value differs, so
                        ' no other comparison kind ever removes anything.
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(propValue, Where.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select

                    End If
                    If isMatch Then
                        Me.Remove(item)
                        ' One failed criterion is enough, so the remaining criteria are skipped
                        ' for a removed item.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same instance, now filtered, rather than a new collection.
            Return Me
        End Function

    End Class

End Namespace
