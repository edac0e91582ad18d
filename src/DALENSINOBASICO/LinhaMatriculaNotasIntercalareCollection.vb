' Holds a serializable typed list of LinhaMatriculaNotasIntercalare rows and prunes it in memory,
' keeping only rows whose properties, read by reflection, equal every Equals where condition.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' A strongly-typed collection of LinhaMatriculaNotasIntercalare instances.
''' </summary>
    <Serializable()> _
Public Class LinhaMatriculaNotasIntercalareCollection
    Inherits ActiveList(Of LinhaMatriculaNotasIntercalare, LinhaMatriculaNotasIntercalareCollection)
    Public Sub New()
    End Sub
    Public Function Filter() As LinhaMatriculaNotasIntercalareCollection
        ' Walks from the last index down to 0 so removing an item never shifts one not yet
        ' visited; with 5 items, i goes 4, 3, 2, 1, 0.
        For i As Integer = Me.Count - 1 To 0 Step -1

            Dim item As LinhaMatriculaNotasIntercalare

            item = Me(i)

            For Each w As Where In wheres

                Dim remove As Boolean = False
                ' Matches the condition's column name to a public instance property in any letter
                ' case.
                Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If p.CanRead Then
                    Dim val As Object = p.GetValue(item, Nothing)
                    ' Only an Equals condition can drop an item; other comparisons keep it.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not System.Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select

                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition is enough, so the rest are skipped for this item.
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance, now pruned in place.
        Return Me
    End Function

End Class

End Namespace
