' Narrows this collection in place to items whose properties, found by column name ignoring case,
' equal each Equals condition in wheres.
Imports SubSonic

Namespace LorroTix.TORMERIO
<Serializable>
Public Class HabilitacaoPrimarioDisciplinaCollection
	Inherits ActiveList(Of HabilitacaoPrimarioDisciplina, HabilitacaoPrimarioDisciplinaCollection)
	Public Sub New()
	End Sub
  
	Public Function Filter() As HabilitacaoPrimarioDisciplinaCollection
		' Walks backward so removing an item doesn't shift indices still to visit.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As HabilitacaoPrimarioDisciplina = Me(i)
			For Each whereClause As Where In wheres
				Dim __bln_remove As Boolean = False
				Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If prop.CanRead Then
					Dim colvalue As Object = prop.GetValue(item, Nothing)
					' Only Equals conditions can remove an item; other comparisons keep it.
					Select Case whereClause.Comparison
						Case Comparison.Equals
							If Not Object.Equals(colvalue, whereClause.ParameterValue) Then
								__bln_remove = True
							End If
					End Select
				End If
				If __bln_remove Then
					Me.Remove(item)
					' Stops checking conditions once the item is removed.
					Exit For
				End If
			Next
		Next
		' Returns this same shortened list.
		Return Me
	End Function
  
End Class
End Namespace
