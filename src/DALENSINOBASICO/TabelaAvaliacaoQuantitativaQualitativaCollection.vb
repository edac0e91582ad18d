' Holds TabelaAvaliacaoQuantitativaQualitativa records and filters the loaded items in memory
' against the collection's where conditions.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

	<Serializable> _
	Public Class TabelaAvaliacaoQuantitativaQualitativaCollection
		Inherits ActiveList(Of TabelaAvaliacaoQuantitativaQualitativa, TabelaAvaliacaoQuantitativaQualitativaCollection)

		Public Sub New()
		End Sub

		Public Function Filter() As TabelaAvaliacaoQuantitativaQualitativaCollection
			' Walks backward so that removing item i leaves the indices of items not yet visited
			' unchanged.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TabelaAvaliacaoQuantitativaQualitativa = Me(i)
				For Each w As Where In wheres
					Dim remove As Boolean = False
					Dim p As Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
					If p.CanRead Then
						Dim val As Object = p.GetValue(item, Nothing)
						' Only Equals conditions can remove an item; the first one that fails
						' removes it and skips the remaining conditions, while other comparisons
						' keep it.
						Select Case w.Comparison
							Case Comparison.Equals
								If Not Object.Equals(val, w.ParameterValue) Then
									remove = True
								End If
								Exit Select
							Case Else
								Exit Select
						End Select
					End If
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me

		End Function

	End Class

End Namespace
