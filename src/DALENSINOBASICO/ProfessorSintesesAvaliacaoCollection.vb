' Holds a list of ProfessorSintesesAvaliacao records and can prune it in memory against the Where
' conditions in the inherited wheres collection. Filter reads each condition's property by
' reflection, removes failing items and returns the same list.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Linq
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Class ProfessorSintesesAvaliacaoCollection
        Inherits ActiveList(Of ProfessorSintesesAvaliacao, ProfessorSintesesAvaliacaoCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As ProfessorSintesesAvaliacaoCollection
            ' Walks backwards so removing an item never shifts indexes still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ProfessorSintesesAvaliacao = Me(i)
                For Each column As Where In wheres
                    Dim remove As Boolean = False
                    'Using reflection, check the value
                    Dim propinfo As Reflection.PropertyInfo = item.GetType().GetProperty(column.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If propinfo.CanRead Then
                        Dim val As Object = propinfo.GetValue(item, Nothing)


                        ' Only Equals conditions can remove an item; any other comparison leaves
                        ' it in place.
                        Select Case column.Comparison
                            Case Comparison.Equals
                                If (Not Object.Equals(val, column.ParameterValue)) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once the item is removed, later conditions are not checked against it.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
