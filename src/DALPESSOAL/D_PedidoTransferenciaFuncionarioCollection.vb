' Gives D_PedidoTransferenciaFuncionario records a SubSonic list type whose Filter removes loaded
' items in memory, keeping only those whose public property, matched by column name ignoring case,
' equals each where clause's value.
Option Strict Off
Option Explicit On

Imports System
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALPESSOAL

''' <summary>
''' Strongly-typed collection for the D_PedidoTransferenciaFuncionario class.
''' </summary>
<Serializable()> _
Partial Public Class D_PedidoTransferenciaFuncionarioCollection
    Inherits ActiveList(Of D_PedidoTransferenciaFuncionario, D_PedidoTransferenciaFuncionarioCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Walks from the last index to the first so removals do not shift unvisited items. The first
    ''' Equals clause that fails removes the item, and clauses using any other comparison never
    ''' remove anything.
    ''' </summary>
    Public Function Filter() As D_PedidoTransferenciaFuncionarioCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As D_PedidoTransferenciaFuncionario = Me(i)

            For Each wh As Where In wheres
                Dim toRemove As Boolean = False
                Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                toRemove = True
                            End If
                    End Select
                End If

                If toRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
End Namespace
