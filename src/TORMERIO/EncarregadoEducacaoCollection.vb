' Defines the SubSonic list type for EncarregadoEducacao rows, with an in-memory Filter that
' removes rows failing its where clauses.
Option Explicit On 
Option Strict On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic


Namespace LorroTix.TORMERIO
<Serializable()> _
Public Class EncarregadoEducacaoCollection
    Inherits ActiveList(Of EncarregadoEducacao, EncarregadoEducacaoCollection)
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Mutates and returns this instance; a row is removed as soon as one Equals clause does not
    ''' match its property, and clauses with other comparisons are ignored.
    ''' </summary>
    Public Function Filter() As EncarregadoEducacaoCollection     
        ' Runs backwards so removals do not shift rows still to be checked.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As EncarregadoEducacao = Me(i)             
            For Each whereClause As Where In wheres
                Dim shouldRemove As Boolean = False
                ' The clause's ColumnName must match a property name on the row, ignoring case.
                Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals also compares the boxed types, so an Integer property
                            ' never equals a Long parameter.
                            If Not (Object.Equals(val, whereClause.ParameterValue)) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class
End Namespace
