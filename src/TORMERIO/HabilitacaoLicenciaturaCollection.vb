' Removes, in place, each HabilitacaoLicenciatura item whose properties fail the list's equality
' conditions.
Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports LorroTix.TORMERIO

Namespace LorroTix.TORMERIO
''' <summary>
''' Strongly-typed collection for the HabilitacaoLicenciatura class.
''' </summary>
<Serializable()> _
Public Class HabilitacaoLicenciaturaCollection
	Inherits ActiveList(Of HabilitacaoLicenciatura, HabilitacaoLicenciaturaCollection)
	
	Public Function Filter() As HabilitacaoLicenciaturaCollection
		' Walks backward so a removal never shifts items still to be visited.
		For i As Integer = Me.Count - 1 To 0 Step - 1
			Dim item As HabilitacaoLicenciatura = Me(i)
			For Each test As Where In wheres
				
				Dim shouldDelete As Boolean = False

				
				Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If pi.CanRead Then
					Dim val As Object = pi.GetValue(item, Nothing)
					' Only Equals is checked; other comparisons never remove an item.
					Select Case test.Comparison
						Case SubSonic.Comparison.Equals
							If Not Object.Equals(val, test.ParameterValue) Then
								shouldDelete = True
							End If
					End Select
				End If

				
				If shouldDelete Then
					Me.Remove(item)
					' One failed condition suffices, so the item's remaining conditions are
					' skipped.
					Exit For
				End If
				
			Next
		Next
		' Returns this same reduced instance, allowing chaining.
		Return Me
	End Function
	
End Class

End Namespace
