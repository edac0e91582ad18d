' Filter removes, in place, each item that fails any stored where condition, reading the item's
' matching property by reflection and returning the same collection; only equality conditions can
' remove an item.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the VencimentosBaseRetroactivosAA class.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosBaseRetroactivosAACollection
		Inherits ActiveList(Of VencimentosBaseRetroactivosAA, VencimentosBaseRetroactivosAACollection)

		''' <summary>
		''' filters the collection. Call this after making updates to the collection 
		''' </summary>
		Public Function Filter() As VencimentosBaseRetroactivosAACollection
			' Walking from the end keeps the indexes of unvisited items valid while Remove shrinks
			' the list.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As VencimentosBaseRetroactivosAA
				item = Me(i)
				For Each w As Where In wheres
					Dim shouldDelete As Boolean = False
					' Case is ignored, so a column name "id" finds property "Id".
					Dim propInfo As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If propInfo.CanRead Then
						Dim itemValue As Object = propInfo.GetValue(item, Nothing)
						Select Case w.Comparison
							Case Comparison.Equals
								If (Not Object.Equals(itemValue, w.ParameterValue)) Then
									shouldDelete = True
								End If
							Case Else
						End Select
					End If
					If shouldDelete Then
						Me.Remove(item)
						' Once removed, the item's remaining conditions are skipped.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
	End Class

End Namespace
