Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the Conteudo class.
	''' </summary>
	<Serializable> _
	Public Class ConteudoCollection
		Inherits ActiveList(Of Conteudo, ConteudoCollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Removes in place every item whose property named by an Equals condition differs from the
		''' condition value, and returns this same collection.
		''' </summary>
		Public Function Filter() As ConteudoCollection
			'loop this collection in reverse
			For index As Integer = Me.Count - 1 To 0 Step -1
				' Walking from the last index down keeps the unvisited indexes valid after a
				' removal.
				Dim item As Conteudo = Me(index)
				For Each condition As Where In Me.wheres
					Dim isMatch As Boolean = False

					'use reflection to get the property of the object
					Dim prop As PropertyInfo = item.GetType().GetProperty(condition.ColumnName)

					'only query this if it's readable (this can be enhanced
					'to include private props, etc - just update the binding flags)
					If prop.CanRead Then
						'get the value from the where and the column in the collection
						Dim val1 As Object = prop.GetValue(item, Nothing)
						' Only Equals conditions are applied; any other comparison leaves the item
						' in place.
						Select Case condition.Comparison
							Case Comparison.Equals
								If Not Object.Equals(val1, condition.ParameterValue) Then
									isMatch = True
								End If
							Case Else

						End Select
					End If

					If isMatch Then
						Me.Remove(item)
						' One failed condition is enough to remove the item, so the remaining
						' conditions are skipped.
						Exit For
					End If
				Next
			Next

			Return Me

		End Function

	End Class

End Namespace
