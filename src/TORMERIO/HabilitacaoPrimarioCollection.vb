' Holds a typed list of HabilitacaoPrimario records and prunes it in memory against the
' collection's Where conditions.
Imports SubSonic

Namespace LorroTix.TORMERIO
''' <summary>
''' Collection class for HabilitacaoPrimario
''' </summary>
	<Serializable>
	Public Class HabilitacaoPrimarioCollection
    Inherits ActiveList(Of HabilitacaoPrimario, HabilitacaoPrimarioCollection)

		''' <summary>
		''' A function to filter objects in the Collection
		''' </summary>
		Public Function Filter() As HabilitacaoPrimarioCollection
			' Walks backwards so that removing an item never shifts the indexes still to be
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step - 1
				Dim item As HabilitacaoPrimario = Me(i)
				For Each w As Where In wheres
					Dim match As Boolean = False
					' Finds the property named by the condition's column, ignoring case.
					Dim prop = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If prop.CanRead Then
						Dim val As Object = prop.GetValue(item, Nothing)
						Select Case w.Comparison
							Case Comparison.Equals
								' Only Equals conditions are applied. A differing value sets
								' match, which removes the item; any other comparison leaves it in
								' place.
								If Not Object.Equals(val, w.ParameterValue) Then
									match = True
								End If
							Case Else
						End Select
					End If
					If match Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
	End Class
End Namespace
