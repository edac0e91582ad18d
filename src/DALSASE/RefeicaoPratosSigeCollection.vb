' Typed SubSonic list of RefeicaoPratosSige records whose Filter removes, in place, items failing
' the inherited where conditions. Each condition is matched by reflection to a public property of
' the same name, ignoring case.
Imports System
Imports System.Data
Imports System.Web
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports SubSonic.Collections
Imports LorroTix.DALSASE

Namespace LorroTix.DALSASE
	<Serializable()> _
	Public Class RefeicaoPratosSigeCollection
		Inherits ActiveList(Of RefeicaoPratosSige, RefeicaoPratosSigeCollection)
	'To contain the logic for filtering data
	'to use filters, instantiate this class, then
	'call .Filter() to get a filtered dataset
	Public Function Filter() As RefeicaoPratosSigeCollection
		' Walks backward so removing an item does not shift unvisited indices.
		For i As Integer = Me.Count - 1 To 0 step - 1
			Dim item As RefeicaoPratosSige = Me(i)
			For Each col As Where In wheres
				Dim remove As Boolean = False
                Dim val As PropertyInfo = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If val.CanRead Then
					Dim value As Object = val.GetValue(item, Nothing)
					' Only Equals comparisons remove items; conditions with any other comparison
					' leave items in place.
					Select Case col.Comparison
						Case Comparison.Equals
							If Object.Equals(value, col.ParameterValue) = False Then remove = True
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
