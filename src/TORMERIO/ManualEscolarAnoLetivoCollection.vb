' Holds ManualEscolarAnoLetivo records as a typed SubSonic list whose Filter method drops, in
' place, items that fail the list's stored where-criteria.
Imports System
Imports System.Collections.Generic
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient

Namespace LorroTix.TORMERIO
	''' <summary>
	''' Strongly-typed collection for the ManualEscolarAnoLetivo class.
	''' </summary>
	<Serializable()> _
	Public Class ManualEscolarAnoLetivoCollection
		Inherits ActiveList(Of ManualEscolarAnoLetivo, ManualEscolarAnoLetivoCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ManualEscolarAnoLetivoCollection</returns>
		Public Function Filter() As ManualEscolarAnoLetivoCollection
			' Walks backwards so that removing the current item does not shift the indexes of
			' items still to be visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ManualEscolarAnoLetivo = Me(i)
				For Each col As SubSonic.Where In Me.wheres
					' Looks up the property by column name, ignoring case; a criterion whose
					' property cannot be read is skipped.
					If (Not (item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).CanRead)) Then
						Continue For
					End If
					Dim val As Object = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).GetValue(item, Nothing)
					Select Case col.Comparison
						' Only Equals criteria are applied; any other comparison leaves the item
						' in the list.
						Case Comparison.Equals
							If (Not (Object.Equals(val, col.ParameterValue))) Then
								Me.Remove(item)
								' Once the item is removed, its remaining criteria are not
								' checked.
								Exit For
							End If
							Exit Select
					End Select
				Next
			Next
			' Returns this same list, now filtered, rather than a copy.
			Return Me
		End Function

	End Class

End Namespace
