Imports SubSonic

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Collection class for the ExpMinFinancasLOG active record.
	''' </summary>
	<Serializable> _
	Public Class ExpMinFinancasLOGCollection
		Inherits ActiveList(Of ExpMinFinancasLOG, ExpMinFinancasLOGCollection)
		
		Public Sub New()
		End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ExpMinFinancasLOGCollection</returns>
		Public Function Filter() As ExpMinFinancasLOGCollection
			' Walks from the end so removals never shift unvisited items; only Equals criteria
			' remove anything, and the same collection is returned.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ExpMinFinancasLOG = Me(i)
				For Each where As SubSonic.Where In Me.wheres
					Dim removeItem As Boolean = False
					' Lookup is by property name, ignoring case.
					Dim colValue As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					
					If colValue.CanRead Then
						Dim val As Object = colValue.GetValue(item, Nothing)
						Select Case where.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(val, where.ParameterValue) Then
									removeItem = True
								End If
						End Select
					End If
					
					If removeItem Then
						Me.Remove(item)
						Exit For
					End If
				Next where
			Next i
			
			Return Me
			
		End Function
		
	End Class
End Namespace
