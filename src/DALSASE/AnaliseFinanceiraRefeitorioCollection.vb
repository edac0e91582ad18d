' Provides a typed list of AnaliseFinanceiraRefeitorio rows, plus an in-memory Filter that drops
' already-loaded rows not matching the list's where conditions. Each condition is matched to a
' public instance property by case-insensitive name, read by reflection and compared with the
' condition's value.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Strongly-typed collection for the AnaliseFinanceiraRefeitorio class.
    ''' </summary>
    <Serializable()> _
    Public Class AnaliseFinanceiraRefeitorioCollection
        Inherits ActiveList(Of AnaliseFinanceiraRefeitorio, AnaliseFinanceiraRefeitorioCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As AnaliseFinanceiraRefeitorioCollection
            ' Walks backwards so removing a row does not shift the indices still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim rowObj As AnaliseFinanceiraRefeitorio = Me(i)

                For Each column As SubSonic.Where In Me.wheres
                    Dim removeRow As Boolean = False
                    Dim colValue As PropertyInfo = rowObj.[GetType]().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                    If colValue.CanRead Then
                        Dim val As Object = colValue.GetValue(rowObj, Nothing)

                        ' Only Comparison.Equals is tested; a condition with any other comparison
                        ' never removes a row.
                        Select Case column.Comparison
                            Case SubSonic.Comparison.Equals
                                If Object.Equals(val, column.ParameterValue) Then
                                    'nothing

                                Else
                                    'Doesn't match - remove it
                                    removeRow = True

                                End If

                                Exit Select
                        End Select
                    End If

                    If removeRow Then
                        Me.Remove(rowObj)

                        ' Once a row is removed, its remaining conditions are skipped.
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function

    End Class
End Namespace
