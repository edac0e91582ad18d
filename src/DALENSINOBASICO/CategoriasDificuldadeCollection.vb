' Holds a serializable list of CategoriasDificuldade records on SubSonic's ActiveList and prunes
' the loaded items in memory against the conditions in wheres. Filter changes this same instance,
' so items and conditions must be in place before it is called.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Controlled collection class for CategoriasDificuldade
    ''' </summary>
    <Serializable()> _
    Public Class CategoriasDificuldadeCollection
        Inherits ActiveList(Of CategoriasDificuldade, CategoriasDificuldadeCollection)

        Public Sub New()
        End Sub

#Region ". Filter  "
        Public Function Filter() As CategoriasDificuldadeCollection
            ' Walks from the last index down so removing an item does not shift positions still to
            ' be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As CategoriasDificuldade = Me(i)
                For Each where As Where In wheres
                    Dim remove As Boolean = False
                    ' The condition's column name is read as a property name on the item.
                    Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName)
                    If propInfo.CanRead Then
                        Dim val As Object = propInfo.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; other comparisons keep it.
                        Select Case where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    ' One failed condition removes the item, and Exit For skips its remaining
                    ' conditions.
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns this pruned collection itself, not a copy.
            Return Me
        End Function

#End Region

    End Class
End Namespace
