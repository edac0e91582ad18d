' Provides a typed SubSonic ActiveList of RestricoesTurmaBlocoProfissional records. Its Filter
' method removes loaded items in memory that fail the list's Where conditions.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO


    ''' <summary>
    ''' Strongly-typed collection for the RestricoesTurmaBlocoProfissional class.
    ''' </summary>
    <Serializable()> _
    Public Class RestricoesTurmaBlocoProfissionalCollection
        Inherits ActiveList(Of RestricoesTurmaBlocoProfissional, RestricoesTurmaBlocoProfissionalCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Walks backwards so that removing the item at i does not shift the items still to be
        ''' visited. Only Equals comparisons can remove an item, and every other comparison keeps
        ''' it. The same list instance is changed in place and returned.
        ''' </summary>
        Public Function Filter() As RestricoesTurmaBlocoProfissionalCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As RestricoesTurmaBlocoProfissional = Me(i)

                For Each condition As Where In wheres
                    Dim removeItem As Boolean = False
                    Dim propertyToCheck As System.Reflection.PropertyInfo = item.[GetType].GetProperty(condition.ColumnName)
                    If propertyToCheck.CanRead Then
                        Dim val = propertyToCheck.GetValue(item, Nothing)
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                ' Object.Equals also compares the boxed types. For example, a Long
                                ' parameter of 5 does not equal an Integer property of 5, so the
                                ' item is removed.
                                If Not Object.Equals(val, condition.ParameterValue) Then
                                    removeItem = True
                                End If
                            Case Else
                        End Select

                    End If

                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
