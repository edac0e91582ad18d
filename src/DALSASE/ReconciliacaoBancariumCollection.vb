' Holds a list of ReconciliacaoBancarium records and trims it in memory against the list's Where
' conditions. Filter matches each condition's column name to a public property, ignoring case, and
' drops the items whose value fails an Equals comparison.
Option Strict Off

Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALSASE
    <Serializable()> _
    Public Class ReconciliacaoBancariumCollection
        Inherits ActiveList(Of ReconciliacaoBancarium, ReconciliacaoBancariumCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As ReconciliacaoBancariumCollection
            ' Walks backwards so that removing an item does not shift the indexes still to visit.
            ' The first failed condition removes the item and Exit For moves on; other comparison
            ' kinds remove nothing.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ReconciliacaoBancarium = Me(i)
                For Each whereItem As Where In wheres
                    Dim remove As Boolean = False
                    Dim pi As Reflection.PropertyInfo = item.[GetType]().GetProperty(whereItem.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)

                        Select Case whereItem.Comparison
                            Case Comparison.Equals
                                If Object.Equals(val, whereItem.ParameterValue) = False Then
                                    remove = True
                                End If
                            Case Else
                        End Select
                    End If

                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
