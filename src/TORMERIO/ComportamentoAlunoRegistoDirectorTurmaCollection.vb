' Holds ComportamentoAlunoRegistoDirectorTurma items; Filter removes, in place, each item failing
' the collection's stored Equals conditions.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic

Namespace LorroTix.TORMERIO
''' <summary>
''' Strongly-typed collection for the ComportamentoAlunoRegistoDirectorTurma class.
''' </summary>
<Serializable()> _
Partial Public Class ComportamentoAlunoRegistoDirectorTurmaCollection
    Inherits ActiveList(Of ComportamentoAlunoRegistoDirectorTurma, ComportamentoAlunoRegistoDirectorTurmaCollection)
    
    Public Sub New()
    End Sub
    
    Public Function Filter() As ComportamentoAlunoRegistoDirectorTurmaCollection
        ' Walks backwards so removals do not shift indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ComportamentoAlunoRegistoDirectorTurma = Me(i)
            For Each w As Where In Me.wheres
                Dim toRemove As Boolean = False
                ' The column name is matched to a public property ignoring case.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propValue As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions can remove an item; other comparison kinds keep it.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares boxed types, so Integer 5 does not equal
                            ' Long 5.
                            If Not Object.Equals(propValue, w.ParameterValue) Then
                                toRemove = True
                            End If
                    End Select
                End If
                If toRemove Then
                    Me.Remove(item)
                    ' One failed condition removes the item, skipping its remaining conditions.
                    Exit For
                End If
            Next
        Next
        ' Returns this same instance, now filtered.
        Return Me
    End Function
    
End Class

End Namespace
