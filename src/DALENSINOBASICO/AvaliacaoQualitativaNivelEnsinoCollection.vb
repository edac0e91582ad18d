' Narrows an already loaded collection in place, removing each item whose property fails an Equals
' check against the where clauses stored on the list.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Class AvaliacaoQualitativaNivelEnsinoCollection
        Inherits ActiveList(Of AvaliacaoQualitativaNivelEnsino, AvaliacaoQualitativaNivelEnsinoCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As AvaliacaoQualitativaNivelEnsinoCollection
            ' Walking backwards keeps the indexes of items not yet visited valid while
            ' earlier-indexed items are removed.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As AvaliacaoQualitativaNivelEnsino = Me(i)

                For Each col As Where In wheres
                    Dim removeItem As Boolean = False
                    Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If propInfo.CanRead Then
                        Dim value As Object = propInfo.GetValue(item, Nothing)
                        ' Only Equals clauses are tested; any other comparison never marks an item
                        ' for removal.
                        Select Case col.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(value, col.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If

                    If removeItem Then
                        Me.Remove(item)
                        ' Stops checking further clauses once the item is gone, so it is removed
                        ' only once.
                        Exit For
                    End If
                Next
            Next

            ' Returns this same instance, now reduced.
            Return Me
        End Function
    End Class
End Namespace
