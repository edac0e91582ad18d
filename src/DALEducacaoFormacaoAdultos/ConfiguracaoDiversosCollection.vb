' Holds in-memory lists of EFA_ConfiguracaoDiversos records and filters them in place by the
' list's own where conditions. Filter keeps only items whose properties equal every Equals
' condition and ignores other comparisons.
Option Strict Off

Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALEducacaoFormacaoAdultos
'''<summary>
'''  Controller class for EFA_ConfiguracaoDiversos
'''</summary>
<Serializable()> _
Public Class ConfiguracaoDiversosCollection
    Inherits ActiveList(Of ConfiguracaoDiversos, ConfiguracaoDiversosCollection)

    ''' <summary>
    ''' Walks backward so that removals leave unvisited indexes unchanged, and stops checking an
    ''' item at its first failed condition. The same list instance is returned.
    ''' </summary>
    Public Function Filter() As ConfiguracaoDiversosCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ConfiguracaoDiversos = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(value, col.ParameterValue) Then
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
