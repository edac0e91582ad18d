' Narrows an already loaded list of ConfiguracoesPlanificaco items in memory, dropping each item
' that fails the collection's equality conditions, and returns the same list.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Class ConfiguracoesPlanificacoCollection
        Inherits ActiveList(Of ConfiguracoesPlanificaco, ConfiguracoesPlanificacoCollection)

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>ConfiguracoesPlanificacoCollection</returns>
        Public Function Filter() As ConfiguracoesPlanificacoCollection
            ' Walks backwards so removing an item never shifts the indices still to be visited;
            ' with three items, i runs 2, 1, 0.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ConfiguracoesPlanificaco = Me(i)

                ' Conditions act together: the first one an item fails removes it and skips the
                ' rest.
                For Each Where As SubSonic.Where In Me.wheres
                    Dim isMatch As Boolean = True
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName)

                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only Equals is evaluated; any other comparison leaves isMatch True,
                        ' keeping the item.
                        Select Case Where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                isMatch = False
                            End If
                        End Select
                    End If

                    If Not isMatch Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' The collection itself is changed and returned, not a copy.
            Return Me
        End Function

    End Class

End Namespace
