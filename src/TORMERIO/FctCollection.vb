' Holds Fct records in a SubSonic ActiveList and can narrow the loaded list in memory by the where
' conditions it holds.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO
    
	''' <summary>
	''' Strongly-typed collection for the Fct class.
	''' </summary>
	<Serializable()> _
	Public Class FctCollection
        Inherits ActiveList(Of Fct, FctCollection)
		Public Sub New()

        End Sub
    
    Public Function Filter() As FctCollection
    ' Walks from the last index down, so removing an item never shifts one that has not been
    ' visited yet.
    For i As Integer = Me.Count - 1 To 0 step -1
        Dim item As Fct = Me(i)
        For Each wh As Where In wheres
            Dim bRemove As Boolean = false
            ' Looks up the property ignoring case, so the column name need not match the
            ' property's casing.
            Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If pi.CanRead Then
                Dim val As Object = pi.GetValue(item, Nothing)
                Select Case wh.Comparison
                    
                    ' Only Equals conditions are checked. An item is removed on its first failing
                    ' condition, which also ends the inner loop.
                    Case Comparison.Equals
                        If Not Object.Equals(val, wh.ParameterValue) Then bRemove = True
                        
                End Select
            End If
            If bRemove Then
                Me.Remove(item)    
                Exit For    
            End If        
        Next
	Next
	Return Me
    End Function
    
    End Class
End Namespace
