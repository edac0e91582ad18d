' Strongly typed list of AvaliacaoMeta records whose Filter method applies the list's stored where
' conditions in memory. It removes items in place and returns the same list. Only equality
' conditions can remove an item.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient

Namespace LorroTix.DALENSINOBASICO


''' <summary>
''' Strongly-typed collection for the AvaliacaoMeta class.
''' </summary>
<Serializable()> _
Public Class AvaliacaoMetaCollection
    Inherits ActiveList(Of AvaliacaoMeta, AvaliacaoMetaCollection)
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Walks from the last index down so that a removal never shifts an unvisited item. An item is
    ''' dropped on its first failed equality condition: a condition with value 5 removes every item
    ''' whose named property is not 5.
    ''' </summary>
    Public Function Filter() As AvaliacaoMetaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As AvaliacaoMeta = Me(i)
            For Each Where As Where In Me.wheres
                Dim isMatch As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim colValue As Object = prop.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(colValue, Where.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class


End Namespace
