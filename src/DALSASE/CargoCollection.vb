' Defines the list type for Cargo records. Its Filter method prunes rows that are already loaded,
' in memory, against the list's Equals where clauses, walking from the end so removals skip
' nothing, and returns the same instance.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALSASE
'''<summary>
''' Controlled collection class for Cargo
'''</summary>
<Serializable()> _
Public Class CargoCollection
    Inherits ActiveList(Of Cargo, CargoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Rows failing any Equals clause are removed. Other comparisons never remove a row, and the
    ''' first failure ends the clause loop for that row.
    ''' </summary>
    Public Function Filter() As CargoCollection

        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Cargo = Me(i)
            For Each w As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' The first lookup ignores case, so a column name and a property name may differ
                ' only in letter case.
                Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' A column named like its class, such as Cargo, is the property CargoX.
                If propInfo Is Nothing Then propInfo = item.GetType().GetProperty(w.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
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
