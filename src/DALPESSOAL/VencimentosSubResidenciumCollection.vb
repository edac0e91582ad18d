' Filters an already loaded collection in memory, keeping only items whose properties equal the
' values in the stored where conditions. Filter reads each condition's named property by
' reflection and removes failing items from the collection itself.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' Represents a collection of VencimentosSubResidencium.
	''' </summary>
	<Serializable()> _
	Public Partial Class VencimentosSubResidenciumCollection
		Inherits ActiveList(Of VencimentosSubResidencium, VencimentosSubResidenciumCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>VencimentosSubResidenciumCollection</returns>
		Public Function Filter() As VencimentosSubResidenciumCollection
			' Walking backward keeps the indices of unvisited items valid while Remove shrinks the
			' list.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As VencimentosSubResidencium = Me(i)
				For Each colvalue As Where In Me.wheres
					Dim remove As Boolean = False
					' The property lookup ignores case.
					Dim column As System.Reflection.PropertyInfo = item.GetType().GetProperty(colvalue.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If column.CanRead Then
						Dim value = column.GetValue(item, Nothing)
						' Comparisons other than Equals leave remove False, so they never drop an
						' item.
						Select Case colvalue.Comparison
							Case Comparison.Equals
								If Not Object.Equals(value, colvalue.ParameterValue) Then
									remove = True
								End If
						End Select
					End If
					If remove Then
						Me.Remove(item)
						' Once removed, the item's remaining conditions are skipped.
						Exit For
					End If
				Next
			Next
			' The same instance is returned.
			Return Me
		End Function

	End Class

End Namespace
