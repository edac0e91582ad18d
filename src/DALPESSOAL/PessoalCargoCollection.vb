' Keeps PessoalCargo rows in a SubSonic list and prunes it in place against the Equals conditions
' in wheres.
Imports System
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	<System.Serializable()> _
	Public Class PessoalCargoCollection
		Inherits ActiveList(Of PessoalCargo, PessoalCargoCollection)
		Public Sub New()
		
		End Sub
	
			Public Function Filter() As PessoalCargoCollection
				' Runs backwards so each Remove never shifts indexes still to visit.
				For i As Integer = Me.Count - 1 To 0 Step -1
					Dim item As PessoalCargo = Me(i)
					For Each wh As Where In wheres
						Dim compare As Boolean = False
						Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
						If pi.CanRead Then
							Dim value As Object = pi.GetValue(item, Nothing)
							' Only Equals is tested; other comparisons keep the item.
							Select Case wh.Comparison
								Case Comparison.Equals
									If Not Object.Equals(value, wh.ParameterValue) Then
										compare = True
									End If

							End Select
						End If
						If compare Then
							' One mismatch is enough to drop the item.
							Me.Remove(item)
							Exit For
						End If
					Next
				Next
				' Returns this same, shortened list, not a copy.
				Return Me

			End Function


	End Class
	
End Namespace
