' Narrows this in-memory list of MaternidadePaternidadeFalta items against its stored where
' clauses, removing each item whose property value fails an Equals test. The list is changed in
' place and returned.
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALVENC
	<Serializable()>
	Public Class MaternidadePaternidadeFaltaCollection
		Inherits ActiveList(Of MaternidadePaternidadeFalta, MaternidadePaternidadeFaltaCollection)

		Public Function Filter() As MaternidadePaternidadeFaltaCollection
			' Walking backward keeps the indices of unvisited items stable when one is removed.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As MaternidadePaternidadeFalta = Me(i)
				For Each where As Where In Me.wheres
					Dim remove As Boolean = False
					Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If prop.CanRead Then
						Dim val As Object = prop.GetValue(item, Nothing)
						' Only Equals clauses can remove an item; other comparisons keep it.
						Select Case where.Comparison
							Case Comparison.Equals
								If Not Object.Equals(val, where.ParameterValue) Then
									remove = True
								End If
						End Select
					End If
					If remove Then
						Me.Remove(item)
						' Stop checking clauses once the item is gone, so it is removed at most
						' once.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
	End Class
End Namespace
