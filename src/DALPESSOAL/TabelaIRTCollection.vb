' A typed list of TabelaIRT records whose Filter trims the loaded items in memory, keeping those
' that pass every Equals condition.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALPESSOAL
#Region "RecordClass"

    ''' <summary>
    ''' Strongly-typed collection for the TabelaIRT class.
    ''' </summary>
    <Serializable()> _
    Partial Public Class TabelaIRTCollection
        Inherits ActiveList(Of TabelaIRT, TabelaIRTCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>TabelaIRTCollection</returns>
        Public Function Filter() As TabelaIRTCollection
            ' Walks backwards so that removing item i does not shift the items still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As TabelaIRT = Me(i)
                For Each whereTest As Where In wheres
                    Dim found As Boolean = False

                    ' Finds the property named by the condition, ignoring case.
                    Dim pInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereTest.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pInfo.CanRead Then
                        Dim val As Object = pInfo.GetValue(item, Nothing)
                        ' Only Equals is tested. Any other comparison leaves found False and keeps
                        ' the item.
                        Select Case whereTest.Comparison
                            Case Comparison.Equals
                                ' found marks a failed test: a value of 3 against a wanted 5
                                ' removes the item.
                                If Not Object.Equals(val, whereTest.ParameterValue) Then
                                    found = True
                                End If
                        End Select
                    End If
                    If found Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next

            ' Returns this same list, now shortened, not a copy.
            Return Me
        End Function

    End Class
#End Region
End Namespace
