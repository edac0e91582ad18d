' Holds a list of ProfessorSumarioDiario records, and Filter prunes it in memory against the where
' criteria set on the list. Items whose named property differs from the value of an Equals where
' are removed, and the loop runs backwards so that removals do not disturb indexes still to be
' visited.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Strongly-typed collection for the ProfessorSumarioDiario class.
	''' </summary>
	<Serializable()> _
	Public Class ProfessorSumarioDiarioCollection
		Inherits ActiveList(Of ProfessorSumarioDiario, ProfessorSumarioDiarioCollection)
		Public Sub New()
			
		End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ProfessorSumarioDiarioCollection</returns>
		Public Function Filter() As ProfessorSumarioDiarioCollection
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ProfessorSumarioDiario = Me(i)
				For Each where As SubSonic.Where In Me.wheres
					Dim isMatch As Boolean = False
					Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If propertyInfo.CanRead Then
						Dim propertyValue As Object = propertyInfo.GetValue(item, Nothing)
						Select Case where.Comparison
							Case SubSonic.Comparison.Equals
								' Removal happens on inequality, so only items equal to every
								' Equals where remain; wheres with other comparisons never remove
								' anything.
								If Not Object.Equals(propertyValue, where.ParameterValue) Then
									isMatch = True
								End If
						End Select
					End If
					If isMatch Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
		
	End Class

End Namespace
