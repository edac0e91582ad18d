' Holds a list of LeiteEscolarTransferido records loaded through SubSonic's ActiveList. It adds an
' in-memory Filter that applies the list's where conditions to the loaded items and removes items
' in place, without querying the database.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
''' <summary>
''' Collection class for the LE_LeiteEscolarTransferido table.
''' </summary>
<Serializable()> _
Public Class LeiteEscolarTransferidoCollection
    Inherits ActiveList(Of LeiteEscolarTransferido, LeiteEscolarTransferidoCollection)
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>LeiteEscolarTransferidoCollection</returns>
    Public Function Filter() As LeiteEscolarTransferidoCollection
        ' Walks backwards so removing an item does not shift the ones still to visit. Only
        ' Comparison.Equals can remove; other comparisons keep the item. The first failing
        ' condition removes the item, and Me is returned mutated.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As LeiteEscolarTransferido = Me(i)
            For Each where As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                Dim pi As PropertyInfo = item.GetType().GetProperty(where.ColumnName)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, where.ParameterValue) Then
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
