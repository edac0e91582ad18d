' Provides the list class for TabelaAvaliacaoDesempenho records and a Filter method that prunes
' the loaded items in place against the inherited where conditions.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' Strongly-typed collection for the TabelaAvaliacaoDesempenho class.
	''' </summary>
	<Serializable()>
	Public Class TabelaAvaliacaoDesempenhoCollection
		Inherits ActiveList(Of TabelaAvaliacaoDesempenho, TabelaAvaliacaoDesempenhoCollection)
		Public Sub New()
		End Sub


		Public Function Filter() As TabelaAvaliacaoDesempenhoCollection
			' Items are visited from the end so a removal never skips the next one. An item is
			' dropped when any Equals condition finds its property unequal to the parameter; other
			' comparison kinds keep it.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TabelaAvaliacaoDesempenho = Me(i)
				For Each col As Where In wheres
					Dim compare As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If (pi.CanRead) Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case (col.Comparison)
							Case Comparison.Equals
								If (Not Object.Equals(val, col.ParameterValue)) Then compare = True
						End Select
					End If
					If compare Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class

End Namespace
