' Holds a list of LogVersao records and narrows it in memory. Filter checks each item against the
' collection's where conditions, reads each condition's column as a public property by reflection,
' and removes items that fail an equality test.
#Region "Imports"

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports i9.Services
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.ComponentModel.DataAnnotations

#End Region

Namespace LorroTix.DALSASE
#Region "LogVersao Class"
    <Serializable()>
    Public Class LogVersaoCollection
        Inherits ActiveList(Of LogVersao, LogVersaoCollection)
        Public Sub New()

        End Sub

        Public Function Filter() As LogVersaoCollection
            ' Walks from the end, so removing item i does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LogVersao = Me(i)
                For Each wh As Where In wheres
                    Dim removeItem As Boolean = False
                    Dim prop As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)

                        ' Only Equals comparisons can remove an item; any other comparison leaves
                        ' the item in place.
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    removeItem = True
                                End If
                                Exit Select
                            Case Else
                                Exit Select
                        End Select
                    End If
                    If removeItem Then
                        ' One failing condition is enough: the item is removed and its remaining
                        ' conditions are skipped. The same modified collection is then returned.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function


    End Class

#End Region

End Namespace
