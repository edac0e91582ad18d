' Holds a SubSonic list of LinhaMatricula records and filters it in memory. Filter tests each item
' against the list's Where criteria by reading the property that matches each ColumnName through
' reflection. It removes items in place and returns the same list.
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Class LinhaMatriculaCollection
        Inherits ActiveList(Of LinhaMatricula, LinhaMatriculaCollection)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>LinhaMatriculaCollection</returns>
        Public Function Filter() As LinhaMatriculaCollection

            ' Walks backward so that removing an item does not shift the positions of items still
            ' to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LinhaMatricula = Me(i)
                For Each Where As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' ColumnName must match a LinhaMatricula property name, ignoring case.
                    Dim prop As PropertyInfo = item.[GetType]().GetProperty(Where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim value As Object = prop.GetValue(item, Nothing)
                        ' Only an Equals comparison marks an item for removal; items with any
                        ' other comparison type stay in the list.
                        Select Case Where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(value, Where.ParameterValue) Then
                                    remove = True
                                End If
                                Exit Select
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once the item is removed, the remaining criteria are not checked against
                        ' it.
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function
    End Class
End Namespace
