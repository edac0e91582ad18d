' Narrows a loaded ExistenciaArmazem list in memory using the list's stored where conditions. Each
' condition is matched by name to a public property, read through reflection, and compared with
' the condition's value.
Option Strict Off
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALSASE

	''' <summary>
	''' Strongly-typed collection for the ExistenciaArmazem class.
	''' </summary>
	<Serializable()> _
	Public Class ExistenciaArmazemCollection
		Inherits ActiveList(Of ExistenciaArmazem, ExistenciaArmazemCollection)

		''' <summary>
		''' CUSTOM FILTERING for SQL SERVER (MSSQLProvider) DATA PROVIDERS
		''' </summary>
		Public Function Filter() As ExistenciaArmazemCollection

			' Walks from the end, so removing an item does not shift the positions still to be
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ExistenciaArmazem = Me(i)
				For Each where As Where In Me.wheres
					Dim isRemovable As Boolean = False
					' The lookup ignores case, so a condition written for "PK_X" also matches a
					' property named "Pk_X".
					Dim pi As PropertyInfo = item.GetType().GetProperty(where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						' Only Equals conditions can remove an item; conditions with any other
						' comparison leave it in the list.
						Select Case where.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(val, where.ParameterValue) Then
									isRemovable = True
								End If
						End Select
					End If

					If isRemovable Then
						Me.Remove(item)
						' Once one condition fails, the item is gone, so the remaining conditions
						' are skipped.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class

End Namespace
