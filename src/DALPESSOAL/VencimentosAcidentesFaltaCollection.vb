Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the VencimentosAcidentesFalta class.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosAcidentesFaltaCollection
		Inherits ActiveList(Of VencimentosAcidentesFalta, VencimentosAcidentesFaltaCollection)
#Region "Filter Extensions"
    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter.
    ''' </summary>
    ''' <returns>VencimentosAcidentesFaltaCollection</returns>
    Public Function Filter() As VencimentosAcidentesFaltaCollection
        ' Walks from the end so that removing an item never shifts items not yet visited.
        Dim i As Integer = Count - 1
        Do While i >= 0
            Dim item As VencimentosAcidentesFalta = Me(i)
            ' An item is removed when any Equals condition fails; other comparison types never
            ' remove it. An empty wheres list leaves everything.
            For Each Where As Where In wheres
                Dim remove As Boolean = False
                ' ColumnName must match a property name, ignoring case.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case Where.Comparison
                         Case Comparison.Equals
                             ' Boxed Equals also compares types, so Integer 5 against Long 5 fails
                             ' and the item is removed.
                             if Not (Object.Equals(val, Where.ParameterValue)) then remove = true
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
            i -= 1
        Loop

        ' Returns this same list, filtered in place.
        Return Me
    End Function
#End Region
End Class

End Namespace
