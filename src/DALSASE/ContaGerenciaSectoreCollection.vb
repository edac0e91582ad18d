' Holds a list of ContaGerenciaSectore records and can narrow it in memory, keeping only the
' records whose properties equal every Equals where clause on the list.
Imports System
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALSASE
'''<summary>
''' A collection of ContaGerenciaSectore records
'''</summary>
<Serializable()> _
Public Class ContaGerenciaSectoreCollection
    Inherits ActiveList(Of ContaGerenciaSectore, ContaGerenciaSectoreCollection)

    ''' <summary>
    ''' Walks backwards so that removals skip no items. A record is removed at its first failing
    ''' where, and non-Equals comparisons never remove anything.
    ''' </summary>
    Public Function Filter() As ContaGerenciaSectoreCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim o As ContaGerenciaSectore = Me(i)
            For Each w As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(o, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals needs the types to match as well as the values.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(o)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

End Namespace
