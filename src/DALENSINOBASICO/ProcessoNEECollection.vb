Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the ProcessoNEE class.
	''' </summary>
	<Serializable()> _
	Public Class ProcessoNEECollection
		Inherits ActiveList(Of ProcessoNEE, ProcessoNEECollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ProcessoNEECollection</returns>
		Public Function Filter() As ProcessoNEECollection
			' Walks backwards so that removing an item does not shift the items still to be
			' checked.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ProcessoNEE = Me(i)
				' An item is dropped as soon as one Equals condition fails. Other comparison types
				' never remove anything.
				For Each wh As Where In wheres
					Dim t As Boolean = False
					Dim pi As Reflection.PropertyInfo = item.[GetType]().GetProperty(wh.ColumnName)
					If pi.CanRead Then
						Dim colValue As Object = pi.GetValue(item, Nothing)
						Select Case wh.Comparison
							Case Comparison.Equals
								If Not Object.Equals(colValue, wh.ParameterValue) Then
									t = True
								End If
								Exit Select
							Case Else
								Exit Select
						End Select
					End If
					If t Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			' Returns this same collection, filtered in place.
			Return Me
		End Function
	End Class

End Namespace
