' Holds a typed list of DALVENC.PessoalHabilitaco records and trims it in memory against the Where
' conditions already collected on the list.
Imports SubSonic

Namespace LorroTix.DALPESSOAL

	<Serializable()> _
	Public Class PessoalHabilitacoCollection
		Inherits ActiveList(Of DALVENC.PessoalHabilitaco, PessoalHabilitacoCollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Filter the collection based off of any previously set criteria (via Where)
		''' </summary>
		''' <returns></returns>
		Public Function Filter() As PessoalHabilitacoCollection
			' Walks backward so that a removal leaves the indexes still to visit unchanged. With
			' three items, removing index 2 keeps indexes 1 and 0 valid.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As DALVENC.PessoalHabilitaco = Me(i)
				For Each condition As Where In wheres
					Dim shouldRemove As Boolean = False
					' Properties are matched to condition column names ignoring case; only Equals
					' conditions can remove an item.
					Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim value As Object = pi.GetValue(item, Nothing)
						Select Case condition.Comparison
							Case Comparison.Equals
								If Not Object.Equals(value, condition.ParameterValue) Then
									shouldRemove = True
								End If
							Case Else
								'' Other filters are not supported at this time
						End Select
					End If
					If shouldRemove Then Me.Remove(item) : Exit For
				Next

			Next
			' Returns the same list, changed in place.
			Return Me
		End Function
	End Class

End Namespace
