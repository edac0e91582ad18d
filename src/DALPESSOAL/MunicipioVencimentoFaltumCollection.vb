' Adds an in-memory Filter to the MunicipioVencimentoFaltum list. It walks the loaded items from
' last to first and finds each where condition's column as a property through case-insensitive
' reflection. An item is removed as soon as an Equals condition's value differs from the item's
' own, and the method returns the same pruned list.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the MunicipioVencimentoFaltum class.
''' </summary>
<Serializable()>
Partial Public Class MunicipioVencimentoFaltumCollection
    Inherits ActiveList(Of MunicipioVencimentoFaltum, MunicipioVencimentoFaltumCollection)
	Public Function Filter() As MunicipioVencimentoFaltumCollection
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As MunicipioVencimentoFaltum = Me(i)
			For Each wh As SubSonic.Where In Me.wheres
				Dim bRemove As Boolean = False
				Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If pi.CanRead Then
					Dim val As Object = pi.GetValue(item, Nothing)
					Select Case wh.Comparison
					Case SubSonic.Comparison.Equals
						If Not Object.Equals(val, wh.ParameterValue) Then
							bRemove = True
						End If
					End Select
				End If
				If bRemove Then
					Me.Remove(item)
					Exit For
				End If
			Next
		Next
		Return Me
    End Function
End Class
End Namespace
