' Filters a loaded list of EmailEnviado records in memory, removing in place each item that fails
' one of the where criteria held by the SubSonic ActiveList base.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO
	''' <summary>
	''' A strongly-typed collection of EmailEnviado instances.
	''' </summary>
	<Serializable> _
	Public Class EmailEnviadoCollection
		Inherits ActiveList(Of EmailEnviado, EmailEnviadoCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>EmailEnviadoCollection</returns>
		Public Function Filter() As EmailEnviadoCollection
			' Walks backwards so that removing an item leaves the indexes still to be visited
			' unchanged.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As EmailEnviado = Me(i)
				For Each test As Where In wheres
					' Case is ignored, so a column name "abc" matches a property "Abc".
					Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
					Dim shouldDelete As Boolean = False

					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case test.Comparison
							' Only Equals criteria are applied, and any other comparison keeps the
							' item.
							Case Comparison.Equals
								If Not Object.Equals(val, test.ParameterValue) Then
									shouldDelete = True
								End If
						End Select
					End If

					If shouldDelete Then
						Me.Remove(item)
						' Stops checking a removed item against the remaining criteria.
						Exit For
					End If
				Next
			Next
			' Returns this same, now reduced, instance.
			Return Me
		End Function

	End Class

End Namespace
