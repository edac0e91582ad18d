' Holds a typed SubSonic ActiveList of NotificacaoApagadaProfessorLog records and adds an
' in-memory Filter that removes items failing the where criteria stored in the base list's wheres.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' Strongly-typed collection for the NotificacaoApagadaProfessorLog class.
    ''' </summary>
    <Serializable()> _
    Public Class NotificacaoApagadaProfessorLogCollection
        Inherits ActiveList(Of NotificacaoApagadaProfessorLog, NotificacaoApagadaProfessorLogCollection)

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        Public Function Filter() As NotificacaoApagadaProfessorLogCollection
            ' The loop walks backwards so that removing an item does not shift the indexes still
            ' to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As NotificacaoApagadaProfessorLog = Me(i)
                For Each Where As Where In wheres
                    Dim bln As Boolean = False
                    ' The property is matched to the where's column name without regard to case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim compareTo As Object = pi.GetValue(item, Nothing)
                        ' Only Equals comparisons are evaluated, so a where using any other
                        ' comparison never removes an item.
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(compareTo, Where.ParameterValue) Then
                                    bln = True
                                End If
                        End Select
                    End If
                    If bln Then
                        Me.Remove(item)
                        ' One failing condition is enough, so the item is removed once and its
                        ' remaining conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            ' The same list instance is returned after being changed in place, not a filtered
            ' copy.
            Return Me
        End Function

    End Class

End Namespace
