' Provides the list type for DocumentosGallerexRelacaoNecessidade records. Its Filter prunes
' loaded items in place against the list's Equals conditions, matching each condition to a
' property by name while ignoring case.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALIMAGENS
''' <summary>
''' Strongly-typed collection for the DocumentosGallerexRelacaoNecessidade class.
''' </summary>
<Serializable()> _
Public Class DocumentosGallerexRelacaoNecessidadeCollection
    Inherits ActiveList(Of DocumentosGallerexRelacaoNecessidade, DocumentosGallerexRelacaoNecessidadeCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As DocumentosGallerexRelacaoNecessidadeCollection
        ' Iterates backwards so each Remove shifts only items already visited. An item is dropped
        ' on its first failing Equals condition, and conditions with other comparisons are
        ' ignored.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DocumentosGallerexRelacaoNecessidade = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                Dim propinfo As Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If (propinfo.CanRead) Then
                    Dim val As Object = propinfo.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case Comparison.Equals
                            ' Values must match in type as well as value: an Integer 5 differs
                            ' from a Long 5.
                            If Not Object.Equals(val, col.ParameterValue) Then remove = True
                    End Select
                End If
                If (remove) Then
                    Me.Remove(item)
                    Exit For
                End If
            Next

        Next
        Return Me
    End Function
End Class


End Namespace
