' Provides a list type for NotasMensai records whose Filter prunes the list in place, dropping
' each item that fails any Equals clause in the list's where clauses, found by a case-insensitive
' property lookup on the column name.
Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
''' Strongly-typed collection for the NotasMensai class.
''' </summary>
<Serializable()> _
Public Class NotasMensaiCollection
	Inherits ActiveList(Of NotasMensai, NotasMensaiCollection)

	Public Sub New()
	End Sub

	''' <summary>
	''' Filters an existing collection based on the set criteria. This is an in-memory filter
	''' </summary>
	''' <returns>NotasMensaiCollection</returns>
	Public Function Filter() As NotasMensaiCollection
		' Runs from the last index down so removals never shift the positions still to be visited.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As NotasMensai = Me(i)
			For Each whereClause As [Where] In Me.wheres
				Dim shouldRemove As Boolean = False
				Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If prop.CanRead Then
					Dim compareToValue As Object = prop.GetValue(item, Nothing)
					Select Case whereClause.Comparison
						Case SubSonic.Comparison.Equals
							' Clauses with other comparisons never remove an item.
							If Not Object.Equals(compareToValue, whereClause.ParameterValue) Then
								shouldRemove = True
							End If
					End Select
				End If
				If shouldRemove Then
					Me.Remove(item)
					' Stops checking this item once removed, so several failing clauses remove it
					' only once.
					Exit For
				End If
			Next
		Next
		Return Me
	End Function

End Class
End Namespace
