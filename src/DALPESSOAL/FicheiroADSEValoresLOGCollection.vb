' Typed list of FicheiroADSEValoresLOG records whose Filter prunes already loaded items in place
' against the list's Where conditions.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	<Serializable()> _
	Public Class FicheiroADSEValoresLOGCollection
		Inherits ActiveList(Of FicheiroADSEValoresLOG, FicheiroADSEValoresLOGCollection)

	Public Sub New()
	End Sub

	Public Function Filter() As FicheiroADSEValoresLOGCollection
		' Walks backwards so removing item i never shifts indices still to visit.
		for i as Integer = Me.Count - 1 to 0 Step -1
			dim item as FicheiroADSEValoresLOG = Me(i)
			for each w as Where In wheres
				Dim match as Boolean = False
				Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If pi.CanRead Then
					Dim val As Object = pi.GetValue(item, Nothing)
					Select Case w.Comparison
						Case Comparison.Equals
							' Only Equals is evaluated: a differing value removes the item, while
							' other comparisons keep it.
							If Not Object.Equals(val, w.ParameterValue) then
								match = True
							End If
					End Select
				End If
				If match Then
					' Exit For skips remaining conditions once the item is removed.
					Me.Remove(item)
					Exit For
				End If
			Next
		Next

		Return Me
	End Function

	End Class
End Namespace
