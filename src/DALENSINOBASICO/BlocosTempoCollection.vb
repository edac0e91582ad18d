' Holds the BlocosTempo list type, whose Filter prunes the loaded items in place, dropping each
' one that fails an Equals clause in its where list.
Imports System
Imports System.Data
Imports System.Collections.Generic

Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class BlocosTempoCollection
    Inherits ActiveList(Of BlocosTempo, BlocosTempoCollection)
    Public Function Filter() As BlocosTempoCollection
        ' Backward iteration keeps removals from shifting the indexes not yet visited, and Exit
        ' For stops at the first failing clause.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim bl_bloco As BlocosTempo = Me(i)
            For Each Where As Where In Me.wheres
                Dim remove As Boolean = False
                Dim prop As Reflection.PropertyInfo = bl_bloco.GetType().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(bl_bloco, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(bl_bloco)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
End Namespace
