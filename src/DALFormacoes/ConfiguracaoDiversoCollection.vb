' Provides ConfiguracaoDiversoCollection, a list of ConfiguracaoDiverso records. Its Filter method
' narrows the already loaded items in memory by the equality conditions in wheres: it walks the
' list backwards, removes each item that fails any condition and returns the same list.
Option Explicit On
Option Infer Off

Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema
Imports InovarMais.Core.Resources

Namespace LorroTix.DALFormacoes
''' <summary>
''' Strongly-typed collection for the ConfiguracaoDiverso class.
''' </summary>
<Serializable()> _
Public Class ConfiguracaoDiversoCollection
  Inherits ActiveList(Of ConfiguracaoDiverso, ConfiguracaoDiversoCollection)
  Public Sub New()
  End Sub
  
  Public Function Filter() As ConfiguracaoDiversoCollection
        for i as integer = Me.Count - 1 To 0 Step -1
            Dim item As ConfiguracaoDiverso = Me(i)
            For Each wh As Where In wheres
                Dim bRemove As Boolean = false
                ' GetProperty is case-sensitive here, so each condition's ColumnName must match a
                ' public property name exactly, case included.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                bRemove = true
                            End If
                    End Select
                End If
                If bRemove Then
	                Me.Remove(item)
	                Exit For
                End If
            Next
        Next
        Return Me
  End Function
  
End Class

End Namespace
