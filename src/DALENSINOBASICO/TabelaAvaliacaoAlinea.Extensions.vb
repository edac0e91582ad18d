' Filters an already loaded TabelaAvaliacaoAlinea list in memory against its where conditions,
' finding each condition's column as a property by name through reflection and ignoring case.
Imports System
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	<Serializable()> _
	Public Class TabelaAvaliacaoAlineaCollection
		Inherits ActiveList(Of TabelaAvaliacaoAlinea, TabelaAvaliacaoAlineaCollection)

		Public Sub New()
		End Sub

		Public Function Filter() As TabelaAvaliacaoAlineaCollection
			' Walking backwards keeps the remaining indexes valid after a removal. Only Equals
			' conditions can remove an item, and an item is removed at its first mismatch.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TabelaAvaliacaoAlinea = Me(i)
				For Each w As SubSonic.Where In wheres
					Dim removeItem As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case w.Comparison
							Case Comparison.Equals
								If Not Object.Equals(val, w.ParameterValue) Then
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
End Namespace
