' Holds a list of VencimentosSubFeriasNatal records and can prune it in memory against the list's
' where conditions, matching each condition's column name to a public property by reflection,
' ignoring case.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports LorroTix.Common
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	<Serializable()> _
	Public Class VencimentosSubFeriasNatalCollection
        Inherits ActiveList(Of VencimentosSubFeriasNatal, VencimentosSubFeriasNatalCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As VencimentosSubFeriasNatalCollection
            ' Walks backwards so that removing an item does not shift the items still to visit.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencimentosSubFeriasNatal = Me(i)
                For Each Where As Where In wheres
                    Dim remove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals conditions remove items: an item goes at the first condition
                        ' its property value fails, and other comparison kinds keep it.
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, Where.ParameterValue) Then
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
            ' Returns the same list, now pruned, so calls can be chained.
            Return Me
        End Function
    End Class
End Namespace
