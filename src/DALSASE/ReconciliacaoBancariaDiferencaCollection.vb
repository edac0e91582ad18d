' Gives the ReconciliacaoBancariaDiferenca collection in-memory filtering: items whose property,
' found by case-insensitive name, does not equal an Equals condition in the where list are
' removed, and the same collection is returned.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the ReconciliacaoBancariaDiferenca class.
''' </summary>
<Serializable()> _
Public Partial Class ReconciliacaoBancariaDiferencaCollection
	Inherits ActiveList(Of ReconciliacaoBancariaDiferenca, ReconciliacaoBancariaDiferencaCollection)
	Public Function Filter() As ReconciliacaoBancariaDiferencaCollection
		' Iterates backward so each removal leaves unvisited indices unchanged; only Equals
		' conditions remove items, and a removed item skips its remaining conditions.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As ReconciliacaoBancariaDiferenca = Me(i)
			For Each where As SubSonic.Where In wheres
				Dim shouldRemove As Boolean = False
				Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If pi.CanRead Then
					Dim val As Object = pi.GetValue(item, Nothing)
					If where.Comparison <> SubSonic.Comparison.Equals Then
					Else
						If Not Object.Equals(val, where.ParameterValue) Then
							shouldRemove = True
						End If
					End If
				End If
				If shouldRemove Then
					Me.Remove(item)
					Exit For
				End If
			Next
		Next
		Return Me
	End Function


End Class
End Namespace
