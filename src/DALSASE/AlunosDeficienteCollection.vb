' A SubSonic ActiveList of AlunosDeficiente records. Its Filter method removes loaded items in
' place that fail the list's where conditions, matching each condition's column name to a record
' property by reflection.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports SubSonic

Namespace LorroTix.DALSASE
    <Serializable()> _
    Public Class AlunosDeficienteCollection
        Inherits ActiveList(Of AlunosDeficiente, AlunosDeficienteCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As AlunosDeficienteCollection

            Dim i As Integer
            ' The loop walks backwards so that removing item i does not shift the positions still
            ' to be visited.
            For i = Me.Count - 1 To 0 Step -1
                Dim item As AlunosDeficiente = Me(i)

                ' Every condition must hold for an item to stay. The first failing condition
                ' removes the item and skips its remaining conditions, and only Equals comparisons
                ' are tested.
                For Each whereTest As Where In Me.wheres

                    Dim removeItem As Boolean = False
                    ' GetProperty matches the where column name against property names
                    ' ignoring case.
                    Dim p As System.Reflection.PropertyInfo = item.GetType.GetProperty(whereTest.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        Dim val As Object = p.GetValue(item, Nothing)
                        Select Case whereTest.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values and their types, so an
                                ' Integer 5 property against a Long 5 parameter counts as unequal
                                ' and the item is removed.
                                If Not Object.Equals(val, whereTest.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If

                Next
            Next
            ' Returns the same list instance after changing it, so calls can be chained.
            Return Me
        End Function

    End Class
End Namespace
