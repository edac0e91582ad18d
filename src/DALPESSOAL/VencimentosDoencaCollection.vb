' Provides a list type for VencimentosDoenca records whose Filter removes, in place, every loaded
' item that fails an Equals condition from the base list's wheres. It tests property values found
' by reflection and does not query the database.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Reflection

Imports SubSonic


Namespace LorroTix.DALPESSOAL
#Region "VencimentosDoencaCollection"
<Serializable()> _
Public Class VencimentosDoencaCollection
    Inherits ActiveList(Of VencimentosDoenca, VencimentosDoencaCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As VencimentosDoencaCollection
        ' Counts down so that removals do not shift the items not yet tested.
        For i As Integer = (Me.Count - 1) To 0 Step -1
            Dim item As VencimentosDoenca = Me(i)
            For Each w As Where In wheres
                Dim bTest As Boolean = False
                Dim propInfo As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                bTest = True
                            End If
                    End Select
                End If

                If bTest = True Then
                    Me.Remove(item)
                    ' One failing condition is enough to drop the item, so the conditions act as
                    ' an AND.
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

End Class
#End Region


End Namespace
