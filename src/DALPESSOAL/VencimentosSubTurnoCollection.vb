' Keeps in memory only the VencimentosSubTurno items whose properties equal the collection's
' Equals conditions, and removes the rest. The conditions come from the inherited ActiveList.
' Reflection matches each condition to a public instance property.
Option Strict On
Option Explicit On

Imports SubSonic
Imports System.Data.SqlClient

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class VencimentosSubTurnoCollection
    Inherits ActiveList(Of VencimentosSubTurno, VencimentosSubTurnoCollection)


    Public Function Filter() As VencimentosSubTurnoCollection
        ' Walks from the last index down so a removal does not shift items not yet visited; with
        ' three items, removing index 2 leaves 0 and 1 in place.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosSubTurno = Me(i)
            For Each where As SubSonic.Where In Me.wheres
                Dim isMatch As Boolean = False
                ' This lookup is case-insensitive, so the where column name must match the
                ' property name, though its casing may differ.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(value, where.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class


End Namespace
