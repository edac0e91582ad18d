Imports System
Imports System.Collections.Generic
Imports System.Security.Principal
Imports System.Web
Imports SubSonic
Imports System.Reflection

Namespace LorroTix.DALSASE

	''' <summary>
	''' Strongly-typed collection for the RefeicaoDium class.
	''' </summary>
	<Serializable()> _
	Public Class RefeicaoDiumCollection
	Inherits ActiveList(Of RefeicaoDium, RefeicaoDiumCollection)
	Public Sub New()
	End Sub

	''' <summary>
	''' Filters an existing collection based on the set criteria.  This is an in-memory filter
	''' </summary>
	''' <returns>RefeicaoDiumCollection</returns>
	Public Function Filter() As RefeicaoDiumCollection
		' Delete the extra child items
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As RefeicaoDium = Me(i)
			For Each whereItem As Where In wheres
				Dim canDelete As Boolean = False

				Dim propertyInfo As PropertyInfo = item.[GetType]().GetProperty(whereItem.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
				If propertyInfo.CanRead Then
					Dim value As Object = propertyInfo.GetValue(item, Nothing)
					Select Case whereItem.Comparison
						Case Comparison.Equals
							If Not (Object.Equals(value, whereItem.ParameterValue)) Then
								canDelete = True
							End If
						' Conditions other than Equals never remove an item.
						Case Else
							Exit Select
					End Select

					' One unmet condition removes the item, and the remaining conditions are
					' skipped for it.
					If canDelete Then
						Me.Remove(item)
						Exit For
					End If
				End If
			Next
		Next

		Return Me
	End Function

End Class

End Namespace
