' Holds LogVersao records in a SubSonic ActiveList and narrows them in memory using the list's
' where conditions. Filter reads each condition's property from every item by reflection and
' removes items that fail.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the LogVersao class.
    ''' </summary>
    <Serializable()> _
    Public Class LogVersaoCollection
        Inherits ActiveList(Of LogVersao, LogVersaoCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria.  This is an in-memory filter
        ''' </summary>
        ''' <returns>LogVersaoCollection</returns>
        Function Filter() As LogVersaoCollection
            ' Walks from the last index down, so removing an item does not shift the items still
            ' to be visited. An item goes as soon as one Equals condition fails; conditions with
            ' any other comparison never remove anything.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LogVersao = Me(i)
                For Each w As Where In wheres
                    Dim compare As Boolean = False

                    ' The property is looked up by name, so each condition's ColumnName must match
                    ' a LogVersao property name.
                    Dim column As PropertyInfo = item.GetType().GetProperty(w.ColumnName)
                    If column.CanRead Then
                        Dim PropertyValue As Object = column.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Object.Equals also compares types, so a boxed Integer 5 does not
                                ' equal a Long 5 and that item would be removed.
                                If Not Object.Equals(PropertyValue, w.ParameterValue) Then
                                    compare = True
                                End If
                                Exit Select

                            Case Else

                        End Select
                    End If
                    If compare Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same list instance, which has been changed in place.
            Return Me
        End Function

    End Class
End Namespace
