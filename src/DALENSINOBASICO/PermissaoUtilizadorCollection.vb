' Trims a collection of PermissaoUtilizador items in memory, removing each item whose property,
' named by a Where condition, fails an equality test.
Option Explicit On
Option Strict On

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the PermissaoUtilizador class.
	''' </summary>
	<Serializable()> _
	Public Class PermissaoUtilizadorCollection
		Inherits ActiveList(Of PermissaoUtilizador, PermissaoUtilizadorCollection)
		Public Sub New()

		End Sub

		'filter down the collection locally
		Public Function Filter() As PermissaoUtilizadorCollection
			' Walks backward so that removing an item does not shift the indexes still to be
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As PermissaoUtilizador = Me(i)
				For Each wc As Where In wheres
					Dim iRemove As Boolean = False
					Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wc.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						' Only Equals comparisons can mark an item for removal; any other
						' comparison keeps it.
						Select Case wc.Comparison
							Case Comparison.Equals
								If (Not Object.Equals(val, wc.ParameterValue)) Then
									iRemove = True
								End If
								Exit Select
						End Select
						If iRemove Then
							Me.Remove(item)
							' Stops checking further conditions once the item is gone.
							Exit For
						End If

					End If
				Next

			Next

			Return Me
		End Function


	End Class
End Namespace
