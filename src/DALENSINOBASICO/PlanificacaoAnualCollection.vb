' Holds a list of PlanificacaoAnual records and can narrow it in memory against the where
' conditions kept by the ActiveList base class, without running a new database query.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the PlanificacaoAnual class.
    ''' </summary>
    <Serializable()> _
    Public Class PlanificacaoAnualCollection
        Inherits ActiveList(Of PlanificacaoAnual, PlanificacaoAnualCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As PlanificacaoAnualCollection
            ' Walks backwards so that removing an item does not shift the ones not yet visited.
            ' Each condition names a property read by reflection, and only Equals conditions can
            ' remove an item; the first mismatch removes it and skips its remaining conditions.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PlanificacaoAnual = Me(i)
                For Each w As SubSonic.Where In wheres
                    Dim unmatched As Boolean = False
                    Dim compare As System.Reflection.PropertyInfo
                    compare = item.GetType().GetProperty(w.ColumnName)
                    If compare.CanRead Then
                        Dim val As Object = compare.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    unmatched = True
                                End If
                        End Select
                    End If
                    If unmatched Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
