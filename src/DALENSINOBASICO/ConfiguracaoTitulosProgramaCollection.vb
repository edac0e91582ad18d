' Typed SubSonic list of ConfiguracaoTitulosPrograma records. Its Filter walks the list from the
' end, removes in place every item that fails any Equals condition in wheres, and returns the same
' list.
Imports System, System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports SubSonic.Extensions

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the ConfiguracaoTitulosPrograma class.
''' </summary>
<Serializable()> _
Public Class ConfiguracaoTitulosProgramaCollection
    Inherits ActiveList(Of ConfiguracaoTitulosPrograma, ConfiguracaoTitulosProgramaCollection)

    Public Sub New()

    End Sub

    Public Function Filter() As ConfiguracaoTitulosProgramaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ConfiguracaoTitulosPrograma = Me(i)
            For Each col As Where In wheres
                Dim remove As Boolean = False
                ' GetProperty here matches the condition's ColumnName to a property name exactly,
                ' including case.
                Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                If propInfo.CanRead Then
                    Dim val = propInfo.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case Comparison.Equals
                            ' Object.Equals needs matching types, so Integer 5 differs from Long
                            ' 5.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

End Class
End Namespace
