' Typed list of TipoMovimentoProduto records whose Filter removes in memory each item failing an
' Equals where clause, reading the named property by reflection.
Imports System
Imports SubSonic
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE

  ''' <summary>
	''' Strongly-typed collection for the TipoMovimentoProduto class.
	''' </summary>
	<Serializable()> _
	Public Class TipoMovimentoProdutoCollection
		Inherits ActiveList(Of TipoMovimentoProduto, TipoMovimentoProdutoCollection)

		Public Function Filter() As TipoMovimentoProdutoCollection
			' Walks from the end so removing an item does not shift the ones still to visit.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TipoMovimentoProduto = Me(i)
				For Each col As SubSonic.Where In Me.wheres
					Dim shouldRemove As Boolean = False
					Dim columnType As System.Type = item.GetType()
					' The property is found case-insensitively by the clause's column name.
					Dim columnInfo As System.Reflection.PropertyInfo = columnType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If columnInfo.CanRead Then
						Dim columnValue As Object = columnInfo.GetValue(item, Nothing)

						' Only Equals clauses can remove an item; other comparisons leave it in
						' place.
						Select Case col.Comparison

  						Case SubSonic.Comparison.Equals
								If Not Object.Equals(columnValue, col.ParameterValue) Then
	                shouldRemove = True
 		           	End If
						End Select
					End If
					If shouldRemove Then
						Me.Remove(item)
						' Stops checking clauses once the item is removed.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class

End Namespace
