' Defines the list type for the M_EntradaProdutoArmazem table, whose Filter prunes already-loaded
' items in memory against the list's where conditions.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Web

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the M_EntradaProdutoArmazem table.
	''' </summary>
	<Serializable()> _
	Public Class EntradaProdutoArmazemCollection
		Inherits ActiveList(Of EntradaProdutoArmazem, EntradaProdutoArmazemCollection)
		Public Function Filter() As EntradaProdutoArmazemCollection
			' Iterates backward so that removals leave unvisited indices intact; only Equals
			' conditions can remove an item, and the same collection is returned.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As EntradaProdutoArmazem = Me(i)
				For Each col As SubSonic.Where In Me.wheres
					Dim remove As Boolean = False
					Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If propertyInfo.CanRead Then
						Dim val As Object = propertyInfo.GetValue(item, Nothing)
							
						Select Case col.Comparison
							Case SubSonic.Comparison.Equals
								' Boxed values of different types, such as Integer and Long, never
								' compare equal here.
								If Not Object.Equals(val, col.ParameterValue) Then
									remove = True
								End If
						End Select
					End If
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
		
	End Class
End Namespace
