' Provides a list of RefeicaoPratosProduto entities that can load rows through ActiveList and then
' narrow its loaded contents in memory with Filter, which removes any entry that differs from an
' Equals condition.
Option Strict Off

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization


Namespace LorroTix.DALSASE

    <Serializable()> _
    Public Class RefeicaoPratosProdutoCollection
        Inherits ActiveList(Of RefeicaoPratosProduto, RefeicaoPratosProdutoCollection)
        Public Sub New()

        End Sub


        ''' <summary>
        ''' Prunes this same list in place and returns it. Only Equals conditions are applied, and
        ''' each one is matched by property name, ignoring case.
        ''' </summary>
        Public Function Filter() As RefeicaoPratosProdutoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim entry As RefeicaoPratosProduto = Me(i)
                For Each condition As Where In Me.wheres
                    Dim IsMatch As Boolean = False

                    Dim pi As System.Reflection.PropertyInfo = entry.GetType.GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(entry, Nothing)
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                ' The comparison includes the boxed type, so an Integer 5 fails
                                ' against a Long 5 and that entry is removed.
                                If Not Object.Equals(val, condition.ParameterValue) Then
                                    IsMatch = True
                                End If
                            Case Else

                        End Select
                    End If
                    If IsMatch Then
                        Me.Remove(entry)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function


    End Class

End Namespace
