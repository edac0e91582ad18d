' Removes, in place, each item whose property values fail the collection's Equals conditions,
' matching each condition's column name to a public property by reflection, and returns the same
' list.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC

	''' <summary>
	''' Collection of VencRemunVariavelCNO 
	''' </summary>
	<Serializable()> _
	Public Class VencRemunVariavelCNOCollection
		Inherits ActiveList(Of VencRemunVariavelCNO, VencRemunVariavelCNOCollection)

        Public Function Filter() As VencRemunVariavelCNOCollection
            ' Walks from the end so removing an item does not shift the indices still to visit;
            ' with 3 items, removing index 2 leaves 0 and 1 unchanged.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencRemunVariavelCNO = Me(i)
                For Each col As Where In wheres
                    Dim shouldRemove As Boolean = False
                    Dim propInfo As PropertyInfo = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If propInfo.CanRead Then
                        Dim value As Object = propInfo.GetValue(item, Nothing)
                        ' Only Equals comparisons can remove an item; any other comparison leaves
                        ' it in place.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(value, col.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(item)
                        ' Leaves the condition loop once the item is gone, so it is not checked or
                        ' removed twice.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
