Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	<Serializable()> _
	Public Class VencimentosAcidenteCollection
		Inherits ActiveList(Of VencimentosAcidente, VencimentosAcidenteCollection)
		
		Public Sub New()
		End Sub
		
		'filter
		Public Function Filter() As VencimentosAcidenteCollection
			'start at the bottom
			For i As Integer = Me.Count - 1 To 0 Step - 1
				' Walking from the end keeps the lower indices valid after Remove.
				Dim item As VencimentosAcidente = Me(i)
				'loop the where's - we use an "OR"
				For Each whereItem As Where In Me.wheres
					' An item is dropped as soon as one condition fails, so kept items meet every
					' condition. Only Equals comparisons can remove anything.
					Dim removeItem As Boolean = False
					'make a property object for the column in question
					Dim _propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
					If _propInfo.CanRead Then
						Dim propValue As Object = _propInfo.GetValue(item, Nothing)
						'Select a comparison operation
						Select Case whereItem.Comparison
							Case Comparison.Equals
								If Not Object.Equals(propValue, whereItem.ParameterValue) Then
									removeItem = True
								End If
						End Select
					End If
					'remove it if flagged
					If removeItem Then
						Me.Remove(item)
						' The item is already removed, so its remaining conditions are skipped.
						Exit For
					End If
				Next
			Next
			' The list is filtered in place, and the same instance is returned.
			Return Me
		End Function
		
	End Class
End Namespace
