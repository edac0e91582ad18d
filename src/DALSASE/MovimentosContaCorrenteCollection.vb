' Provides an in-memory Filter for the M_MovimentosContaCorrente list, which drops loaded records
' that fail any Equals condition in its wheres list.
Option Strict On
Option Explicit On

Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic

Namespace LorroTix.DALSASE


    ''' <summary>
    ''' Collection class for [M_MovimentosContaCorrente].
    ''' </summary>
    <Serializable()> _
    Public Class MovimentosContaCorrenteCollection
        Inherits SubSonic.ActiveList(Of MovimentosContaCorrente, MovimentosContaCorrenteCollection)

        Sub New()
        End Sub

        Public Function Filter() As MovimentosContaCorrenteCollection

            ' Iterates backward so that removals do not skip records.
            For i As Integer = (Me.Count - 1) To 0 Step -1
                Dim record As MovimentosContaCorrente = Me(i)

                For Each condition As Where In wheres
                    Dim doRemove = False
                    ' The property is matched case-insensitively; a missing property leaves the
                    ' record in place.
                    Dim prop = record.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop IsNot Nothing AndAlso prop.CanRead Then
                        Dim val = prop.GetValue(record, Nothing)
                        Select Case condition.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Only Equals conditions remove records, and the type must match
                                ' too: a boxed Integer never equals a Long.
                                If Not Object.Equals(val, condition.ParameterValue) Then doRemove = True
                        End Select
                    End If

                    If doRemove Then
                        Me.Remove(record)
                        Exit For
                    End If
                Next


            Next

            Return Me
        End Function

    End Class

End Namespace
