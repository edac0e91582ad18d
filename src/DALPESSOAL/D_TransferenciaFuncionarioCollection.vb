' Filters this collection in place against its where conditions. Each condition's column name is
' matched case-insensitively to a public instance property by reflection, and an item is removed
' when that property's value does not equal the condition's parameter value. Only Equals
' comparisons can remove items.
Option Strict On
Option Explicit On


Imports System
Imports InovarMais.Core.Extensions
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for D_TransferenciaFuncionario
    ''' </summary>
    <Serializable()> _
Public Class D_TransferenciaFuncionarioCollection
        Inherits ActiveList(Of D_TransferenciaFuncionario, D_TransferenciaFuncionarioCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As D_TransferenciaFuncionarioCollection
            ' Walks backward so removing an item never shifts the indices still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As D_TransferenciaFuncionario = Me(i)
                For Each w As Where In wheres
                    Dim compare As Boolean = False
                    Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(value, w.ParameterValue) Then
                                    compare = True
                                End If
                        End Select
                    End If
                    If compare Then
                        Me.Remove(item)
                        ' The item is already removed, so its remaining conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same instance, now reduced, so calls can be chained.
            Return Me
        End Function

    End Class
End Namespace
