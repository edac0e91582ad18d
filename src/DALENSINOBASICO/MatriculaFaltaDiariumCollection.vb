' A typed list of MatriculaFaltaDiarium records whose Filter method prunes the loaded items in
' memory against the list's Where clauses, using reflection to read the property that each clause
' names.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	#Region "Collections"
	<Serializable> _
	Public Class MatriculaFaltaDiariumCollection
		Inherits ActiveList(Of MatriculaFaltaDiarium, MatriculaFaltaDiariumCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>MatriculaFaltaDiariumCollection</returns>
		Public Function Filter() As MatriculaFaltaDiariumCollection
			' Walks backward so that removing an item does not shift indexes still to be visited;
			' only Equals clauses can remove an item.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As MatriculaFaltaDiarium = Me(i)
				For Each clause As Where In wheres
					Dim removeItem As Boolean = False
					Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(clause.ColumnName)
					If prop.CanRead Then
						Dim propValue As Object = prop.GetValue(item, Nothing)
						Select Case clause.Comparison
							Case Comparison.Equals
								If Not Object.Equals(propValue, clause.ParameterValue) Then
									removeItem = True
								End If
						End Select
					End If

					If removeItem Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class
	#End Region
End Namespace
