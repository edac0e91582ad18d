' Holds Habilitacoes3Ciclo records in a SubSonic ActiveList and prunes them in place against the
' list's stored Where conditions. Filter reads each condition's column by reflection and removes
' any item whose value differs from the condition's parameter.
Option Explicit On
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' Strongly-typed collection for the Habilitacoes3Ciclo class.
    ''' </summary>
    <Serializable()> _
    Public Class Habilitacoes3CicloCollection
        Inherits ActiveList(Of Habilitacoes3Ciclo, Habilitacoes3CicloCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As Habilitacoes3CicloCollection
            ' Walks backward so removing the current item cannot shift indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Habilitacoes3Ciclo = Me(i)
                For Each test As Where In wheres
                    Dim removeItem As Boolean = False
                    Dim prop = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val = prop.GetValue(item, Nothing)
                        Select Case test.Comparison
                            Case Comparison.Equals
                                ' Only Equals conditions can remove an item; Object.Equals treats
                                ' two Nothing values as equal.
                                If Not Object.Equals(val, test.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' One failed condition suffices, so the item's remaining conditions are
                        ' skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same, now shorter, instance.
            Return Me
        End Function

    End Class
End Namespace
