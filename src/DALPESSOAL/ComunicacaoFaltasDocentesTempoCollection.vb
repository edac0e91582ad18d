' Lists ComunicacaoFaltasDocentesTempo records and narrows them in memory. Filter applies the
' inherited wheres conditions to the loaded items.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALPESSOAL
<Serializable()>
Public Class ComunicacaoFaltasDocentesTempoCollection
    Inherits ActiveList(Of ComunicacaoFaltasDocentesTempo, ComunicacaoFaltasDocentesTempoCollection)

    ''' <summary>
    ''' Walks backwards and removes every item whose case-insensitively matched property fails an
    ''' Equals condition, stopping at the first failure for each item. Other comparison types never
    ''' remove anything. The same list is returned after being modified in place.
    ''' </summary>
    Public Function Filter() As ComunicacaoFaltasDocentesTempoCollection
        For i = Me.Count - 1 To 0 Step -1
            Dim item As ComunicacaoFaltasDocentesTempo = Me(i)
            For Each Where As SubSonic.Where In wheres
                Dim compareAll As Boolean = False
                Dim t As Type = item.[GetType]()
                Dim info As System.Reflection.PropertyInfo = t.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If info.CanRead Then
                    Dim val = info.GetValue(item, Nothing)

                    Select Case Where.Comparison
                        Case SubSonic.Comparison.Equals
                            'we have to be careful around nulls
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                compareAll = True
                            End If
                    End Select
                End If
                If compareAll Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
