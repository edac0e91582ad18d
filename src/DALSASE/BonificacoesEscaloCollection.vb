' Holds BonificacoesEscalo records and can prune them in memory against the list's stored where
' clauses.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable()> _
Public Class BonificacoesEscaloCollection
	Inherits ActiveList(Of BonificacoesEscalo, BonificacoesEscaloCollection)
	Public Sub New()
	End Sub

	Public Function Filter() As BonificacoesEscaloCollection
		' Walks the list backward so that removing an item does not skip the next one. An item
		' goes at its first failed Equals clause, matched to a property by case-insensitive name;
		' other comparison kinds keep it.
		For i As Integer = Count - 1 To 0 Step -1
			Dim item As BonificacoesEscalo = Me(i)
			For Each w As Where In wheres
				Dim remove As Boolean = False
				Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
				If prop.CanRead Then
					Dim val As Object = prop.GetValue(item, Nothing)
					Select Case w.Comparison
						Case Comparison.Equals
							If Not Object.Equals(val, w.ParameterValue) Then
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
