' A SubSonic ActiveList collection of ParametroAvaliacaoNotum records whose Filter method prunes
' already-loaded items in memory against the collection's where clauses. It reads each clause's
' column through reflection and removes items in place.
Option Strict Off
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
    <Serializable()> _
    Public Class ParametroAvaliacaoNotumCollection
        Inherits ActiveList(Of ParametroAvaliacaoNotum, ParametroAvaliacaoNotumCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As ParametroAvaliacaoNotumCollection
            ' Walking backwards means a Remove shifts only items already visited, so no index is
            ' skipped.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ParametroAvaliacaoNotum = Me(i)
                For Each wh As Where In wheres
                    Dim shouldDelete As Boolean = False

                    ' The column name is matched to a public instance property case-insensitively.
                    Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim colvalue As Object = pi.GetValue(item, Nothing)
                        ' Only Equals clauses can mark an item for removal; other comparison kinds
                        ' leave it in the list.
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(colvalue, wh.ParameterValue) Then
                                    shouldDelete = True
                                End If
                        End Select
                    End If

                    If shouldDelete Then
                        Me.Remove(item)
                        ' Once removed, the item's remaining clauses need no check.
                        Exit For
                    End If
                Next
            Next
            ' The same instance is returned, now reduced.
            Return Me
        End Function

    End Class
End Namespace
