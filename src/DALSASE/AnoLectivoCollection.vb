' Adds an in-memory filter to the SubSonic list of AnoLectivo records. It drops each item whose
' properties fail the list's where conditions, matching conditions to properties by column name
' through reflection. Filter changes the list in place and returns it for chaining.
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' Strongly-typed collection for the AnoLectivo class.
    ''' </summary>
    <Serializable()> _
    Public Class AnoLectivoCollection
        Inherits ActiveList(Of AnoLectivo, AnoLectivoCollection)

        Public Function Filter() As AnoLectivoCollection
            ' Walks the list backward so that removing an item does not shift the ones not yet
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As AnoLectivo = Me(i)
                For Each condition As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' A column named like its class, such as AnoLectivo, is the property AnoLectivoX.
                    If pi Is Nothing Then pi = item.[GetType]().GetProperty(condition.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' If neither name matches a property, pi is Nothing here and reading CanRead
                    ' raises a NullReferenceException.
                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(item, Nothing)
                        ' Only Equals conditions are tested, and any other comparison never
                        ' removes an item. Object.Equals compares boxed values by type too, so an
                        ' Integer 5 property does not equal a Long 5 parameter.
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(value, condition.ParameterValue) Then
                                    shouldRemove = True
                                End If
                                Exit Select
                        End Select
                    End If
                    ' The first failing condition removes the item and skips the rest of its
                    ' conditions.
                    If shouldRemove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
End Namespace
