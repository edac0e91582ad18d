' Holds the list type for ContagemFaltaModuloVocacional records, which can narrow an already
' loaded list in memory. Filter checks each item against the list's criteria by reading the
' matching property through reflection, and removes any item that fails an equality criterion.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic


Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the ContagemFaltaModuloVocacional class.
	''' </summary>
  <Serializable> _
	Public Class ContagemFaltaModuloVocacionalCollection
		Inherits ActiveList(Of ContagemFaltaModuloVocacional, ContagemFaltaModuloVocacionalCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ContagemFaltaModuloVocacionalCollection</returns>
		Public Function Filter() As ContagemFaltaModuloVocacionalCollection

			' The list is walked backwards so that removing items does not skip any. Criteria
			' other than Comparison.Equals never remove an item.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ContagemFaltaModuloVocacional = Me(i)

				For Each col As SubSonic.Where In wheres
					Dim remove As Boolean = False
					Dim compare = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If compare.CanRead Then

						Dim val = compare.GetValue(item, Nothing)

						Select Case col.Comparison
							Case Comparison.Equals
								If Not Object.Equals(val, col.ParameterValue) Then
									remove = True
								End If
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
