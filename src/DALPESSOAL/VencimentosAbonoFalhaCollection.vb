' Holds loaded VencimentosAbonoFalha records and filters them in memory. Filter runs the same
' backward, reflection-based Equals pruning against the inherited where list as the
' VencimentosAbono collection, and returns the same, changed instance.
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' Collection of VencimentosAbonoFalha
	''' </summary>
	<Serializable()> _
	Public Class VencimentosAbonoFalhaCollection
		Inherits ActiveList(Of VencimentosAbonoFalha, VencimentosAbonoFalhaCollection)
		Public Sub New()
		End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>VencimentosAbonoFalhaCollection</returns>
		Public Function Filter() As VencimentosAbonoFalhaCollection
			' Walks backward so that removals do not skip items. Comparisons other than Equals
			' never remove anything.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As VencimentosAbonoFalha = Me(i)
				For Each test As SubSonic.Where In wheres
					Dim mismatch As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case test.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(val, test.ParameterValue) Then
									mismatch = True
								End If
						End Select
					End If
					If mismatch Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
	End Class
	
End Namespace
