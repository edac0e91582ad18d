' Keeps a typed list of ProfessorSintesesDominiosAvaliacao records, with an in-memory Filter that
' removes loaded items whose property values differ from the list's Equals conditions.
Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the ProfessorSintesesDominiosAvaliacao class.
    ''' </summary>
    <Serializable()> _
    Public Class ProfessorSintesesDominiosAvaliacaoCollection
        Inherits ActiveList(Of ProfessorSintesesDominiosAvaliacao, ProfessorSintesesDominiosAvaliacaoCollection)

        Public Sub New()
        End Sub
        Public Function Filter() As ProfessorSintesesDominiosAvaliacaoCollection
            ' Walks backwards so each removal leaves the lower, unvisited indices in place; a
            ' condition whose comparison is not Equals never removes anything.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ProfessorSintesesDominiosAvaliacao = Me(i)
                For Each wx As Where In Me.wheres
                    Dim isMatch As Boolean = False
                    Dim pinfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(wx.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pinfo.CanRead Then
                        ' Compares the value returned by the property getter, not the raw column.
                        Dim colValue As Object = pinfo.GetValue(item, Nothing)
                        Select Case wx.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(colValue, wx.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If

                    If isMatch Then
                        Me.Remove(item)
                        ' Stops at the first failed condition, so an item is removed at most once.
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function


    End Class

End Namespace
