' Filters this in-memory list in place against its where clauses, reading each clause's column as
' a public property by case-insensitive reflection. Only Equals clauses are evaluated.
Imports SubSonic
Imports System.Data
Imports System.Data.Common

Namespace LorroTix.TORMERIO
	<Serializable()>
	Public Class Habilitacao2CicloSecundarioDisciplinaCollection
		Inherits ActiveList(Of Habilitacao2CicloSecundarioDisciplina, Habilitacao2CicloSecundarioDisciplinaCollection)
		Public Sub New()
		End Sub
		Public Function Filter() As Habilitacao2CicloSecundarioDisciplinaCollection
			' Walking backwards keeps indices of unvisited items stable when Remove shifts later
			' elements.
			For i As Integer = Count - 1 To 0 Step -1
				Dim item As Habilitacao2CicloSecundarioDisciplina = Me(i)
				For Each where As Where In wheres

					Dim isMatch As Boolean = False
					Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If p.CanRead Then
						Dim val As Object = p.GetValue(item, Nothing)

						Select Case where.Comparison
							Case Comparison.Equals
								' A differing value flags the item for removal, e.g. clause Status
								' = 1 drops an item with Status 2.
								If Not Object.Equals(val, where.ParameterValue) Then
									isMatch = True
								End If
						End Select
					End If

					If isMatch Then
						Remove(item)
						' One failing clause is enough to remove the item.
						Exit For
					End If
				Next
			Next

			Return Me
		End Function

	End Class
End Namespace
