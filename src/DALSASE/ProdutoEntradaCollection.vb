' A SubSonic list of ProdutoEntrada records that can be narrowed in memory, dropping items whose
' properties, read by reflection, fail the list's stored where conditions.
Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Data
Namespace LorroTix.DALSASE
	''' <summary>
''' A collection of ProdutoEntrada objects.
'''</summary>
	<Serializable()>
	Public Class ProdutoEntradaCollection
		Inherits ActiveList(Of ProdutoEntrada, ProdutoEntradaCollection)

		Public Sub New()
		End Sub

		Public Function Filter() As ProdutoEntradaCollection
			' Walks backward so a removal doesn't shift the indexes still to be visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ProdutoEntrada = Me(i)
				For Each w As Where In wheres
					Dim shouldRemove As Boolean = False
					' ColumnName is matched against ProdutoEntrada property names,
					' ignoring case.
					Dim prop = item.GetType.GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If prop.CanRead Then
						Dim val = prop.GetValue(item, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.LessOrEquals
							Case SubSonic.Comparison.GreaterOrEquals
							Case SubSonic.Comparison.Equals
								' Object.Equals compares boxed values by type too, so Integer 5
								' against Long 5 counts as unequal and removes the item.
								If Not (Object.Equals(val, w.ParameterValue)) Then shouldRemove = True
						End Select
					End If
					If shouldRemove Then
						Me.Remove(item)
						' One failed condition is enough, and the removed item needs no further
						' checks.
						Exit For
					End If
				Next
			Next
			' The same instance comes back, changed in place.
			Return Me
		End Function
	End Class

End Namespace
