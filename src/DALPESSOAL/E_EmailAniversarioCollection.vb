Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	
	''' <summary>
	''' Strongly-typed collection for the E_EmailAniversario class.
	''' </summary>
	<Serializable> _
	Public Class E_EmailAniversarioCollection
		Inherits ActiveList(Of E_EmailAniversario, E_EmailAniversarioCollection)
		
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>E_EmailAniversarioCollection</returns>
		Function Filter() As E_EmailAniversarioCollection
			' Same in-place filter as the other collection. An item is removed when any Equals
			' criterion differs from its property of that name, and this list is returned.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As E_EmailAniversario = Me(i)
				For Each w As SubSonic.Where In Me.wheres
					Dim isMatch As Boolean = False
					Dim prop As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If prop.CanRead Then
						Dim val As Object = prop.GetValue(item, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								' isMatch means "differs"; a Nothing value matches only Nothing.
								If Not Object.Equals(val, w.ParameterValue) Then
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
