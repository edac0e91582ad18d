' Holds a typed list of Pessoal_AvaliacaoDesempenho records on top of SubSonic's ActiveList.
' Filter removes in memory every item that fails any equality condition in the list's Where
' collection.
Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic

Namespace LorroTix.DALIMAGENS

    ''' <summary>
    ''' Strongly-typed collection for the Pessoal_AvaliacaoDesempenho class.
    ''' </summary>
    <Serializable()> _
    Public Class Pessoal_AvaliacaoDesempenhoCollection
        Inherits ActiveList(Of Pessoal_AvaliacaoDesempenho, Pessoal_AvaliacaoDesempenhoCollection)

        Public Sub New()

        End Sub

        Public Function Filter() As Pessoal_AvaliacaoDesempenhoCollection
            ' Walks backward, so removing the current item does not shift the items still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Pessoal_AvaliacaoDesempenho = Me(i)

                For Each where As Where In wheres
                    Dim remove As Boolean = False
                    ' Finds the property whose name matches the condition's column, ignoring case,
                    ' and reads its value by reflection.
                    Dim propinfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If propinfo.CanRead Then
                        Dim val As Object = propinfo.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; any other comparison keeps
                        ' it.
                        Select Case where.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on boxed values also compares types, so an Integer
                                ' 5 does not equal a Long 5.
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If

                    If remove Then
                        Me.Remove(item)
                        ' One failed condition is enough to remove the item, so the remaining
                        ' conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
