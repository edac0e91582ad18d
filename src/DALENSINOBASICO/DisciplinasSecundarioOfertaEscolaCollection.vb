' Holds a list of DisciplinasSecundarioOfertaEscola records and narrows it in memory using the
' where conditions already recorded on it.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the DisciplinasSecundarioOfertaEscola class.
	''' </summary>
	<Serializable()> _
	Public Class DisciplinasSecundarioOfertaEscolaCollection
		Inherits ActiveList(Of DisciplinasSecundarioOfertaEscola, DisciplinasSecundarioOfertaEscolaCollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>DisciplinasSecundarioOfertaEscolaCollection</returns>
		Public Function Filter() As DisciplinasSecundarioOfertaEscolaCollection
			' Walks backwards so that a removal does not shift items still to be visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As DisciplinasSecundarioOfertaEscola = Me(i)
				For Each wh As Where In Me.wheres
					Dim remove As Boolean = False
					' Matches the column name to a public property ignoring case.
					Dim [property] As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

					If [property].CanRead Then
				 Dim value As Object = [property].GetValue(item, Nothing)

						' Only Equals comparisons can remove an item; other comparisons keep it.
						Select Case wh.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(value, wh.ParameterValue) Then
									remove = True
								End If

						End Select
					End If

					If remove Then
						Me.Remove(item)
						' One failed condition drops the item and skips the rest.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class
End Namespace
