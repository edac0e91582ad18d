' Holds CargoContaGerencium records as a SubSonic ActiveList. Filter prunes them in memory against
' the list's where conditions and returns the same instance.
Option Strict On
Option Explicit On


Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the CargoContaGerencium class.
''' </summary>
<Serializable()> _
Public Class CargoContaGerenciumCollection
    Inherits ActiveList(Of CargoContaGerencium, CargoContaGerenciumCollection)
    
    Public Sub New()
    End Sub
    
    Public Function Filter() As CargoContaGerenciumCollection
        ' Walks backwards so that removing an item never shifts indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As CargoContaGerencium = Me(i)

            For Each Where As [Where] In Me.wheres
                Dim remove As Boolean = False

                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions can remove an item. Object.Equals also compares
                    ' types, so Integer 5 against Long 5 counts as unequal.
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, Where.ParameterValue) Then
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
