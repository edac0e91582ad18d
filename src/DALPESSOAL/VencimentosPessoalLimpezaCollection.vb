' Prunes a SubSonic ActiveList of VencimentosPessoalLimpeza records in place, matching each Where
' clause's column to a property by case-insensitive reflection.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Collection of VencimentosPessoalLimpeza
''' </summary>
<Serializable()> _
Public Class VencimentosPessoalLimpezaCollection
	Inherits ActiveList(Of VencimentosPessoalLimpeza, VencimentosPessoalLimpezaCollection)
	Public Sub New()
	End Sub
	
			
	Public Overloads Function Filter() As VencimentosPessoalLimpezaCollection
		' Walks backwards so that removing an item doesn't shift indices not yet visited.
		For i As Integer = Me.Count - 1 To 0 Step -1 
			Dim item As VencimentosPessoalLimpeza = Me(i)
			For Each whereClause As Where In wheres
				Dim removeItem As Boolean = False
				Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
			
				If propInfo.CanRead Then
					Dim val As Object = propInfo.GetValue(item, Nothing)
					' Only Equals clauses can remove an item; any other comparison keeps it.
					Select Case whereClause.Comparison
					Case Comparison.Equals
						If Not Object.Equals(val, whereClause.ParameterValue) Then
							removeItem = True
						End If
					End Select
				End If
				If removeItem Then
					Me.Remove(item)
					' The item is already removed, so its remaining clauses are skipped.
					Exit For
				End If
			Next
		Next
		' Returns this same pruned instance, not a copy.
		Return Me
	End Function
			
End Class

End Namespace
