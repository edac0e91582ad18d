' Holds VencimentosBase rows in memory; Filter removes each loaded item whose property differs
' from an Equals condition in the list's where clauses.
Imports System.Data.Common
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL

	<Serializable>
	Public Class VencimentosBaseCollection
				Inherits ActiveList(Of VencimentosBase, VencimentosBaseCollection)
		Public Sub New()

		End Sub

		Public Function Filter() As VencimentosBaseCollection
			' Walks backwards so removing an item leaves the indices still to visit unchanged.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As VencimentosBase = Me(i)
				For Each w As SubSonic.Where In Me.wheres
					Dim match As Boolean = False
					' The column name is matched to a public instance property, ignoring case.
					Dim _propertyInfo As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					' get the value that you want to compare
					If _propertyInfo.CanRead Then
						Dim compare As Object = _propertyInfo.GetValue(item, Nothing)
						' Other comparison kinds leave match False, so the item stays.
						Select Case w.Comparison
							Case Comparison.Equals
								If Object.Equals(compare, w.ParameterValue) = False Then
									match = True
								End If
						End Select
					End If
					If match Then
						Me.Remove(item)
						' One failing condition removes the item, so its remaining wheres are
						' skipped.
						Exit For
					End If

				Next
			Next
			Return Me
		End Function

	End Class

End Namespace
