' Strongly-typed SubSonic list of Me_Indice_Pd records. Its Filter removes, in place, loaded items
' whose reflected property fails an Equals where clause, walking from the end so removals skip
' nothing, and returns the same list.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the Me_Indice_Pd class.
	''' </summary>
	<Serializable()> _
	Public Class Me_Indice_PdCollection
		Inherits ActiveList(Of Me_Indice_Pd, Me_Indice_PdCollection)
		Public Function Filter() As Me_Indice_PdCollection
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As Me_Indice_Pd = Me(i)
				For Each test As SubSonic.Where In Me.wheres
					Dim remove As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case test.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals needs matching types as well as values to count as
								' equal.
								If Not Object.Equals(val, test.ParameterValue) Then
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
