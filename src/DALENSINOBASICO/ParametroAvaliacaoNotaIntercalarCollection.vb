' Adds an in-memory filter to a typed list of ParametroAvaliacaoNotaIntercalar records, driven by
' the list's accumulated where conditions.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
#End Region


Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Strongly-typed collection for the ParametroAvaliacaoNotaIntercalar class.
    ''' </summary>
    <Serializable()> _
    Public Class ParametroAvaliacaoNotaIntercalarCollection
        Inherits ActiveList(Of ParametroAvaliacaoNotaIntercalar, ParametroAvaliacaoNotaIntercalarCollection)

        Public Function Filter() As ParametroAvaliacaoNotaIntercalarCollection
            ' Walks backwards so that removing an item does not shift the indices still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim obj As ParametroAvaliacaoNotaIntercalar = Me(i)
                For Each wh As Where In Me.wheres
                    Dim match As Boolean = False
                    ' Finds the condition's column as a public instance property by name, ignoring
                    ' case.
                    Dim pi As System.Reflection.PropertyInfo = obj.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(obj, Nothing)
                        ' Only Equals conditions are evaluated; any other comparison leaves match
                        ' False and keeps the item.
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' An item is marked for removal when its property value differs
                                ' from the condition value under Object.Equals.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    match = True
                                End If
                        End Select
                    End If
                    If match Then
                        Me.Remove(obj)
                        ' Stops checking further conditions once the item has been removed.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
