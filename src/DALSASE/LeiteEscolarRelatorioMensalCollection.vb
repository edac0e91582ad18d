' Provides the list type for LeiteEscolarRelatorioMensal records, with a Filter that removes in
' place, from the last index down, each held item whose property, read by reflection, fails an
' Equals condition in wheres; other comparison kinds are ignored.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

#Region "Collection Class"
	<Serializable()> _
	Public Class LeiteEscolarRelatorioMensalCollection
		Inherits ActiveList(Of LeiteEscolarRelatorioMensal, LeiteEscolarRelatorioMensalCollection)
		Public Function Filter() As LeiteEscolarRelatorioMensalCollection
			For i As Integer = Me.Count- 1 To 0 Step -1
				Dim item As LeiteEscolarRelatorioMensal = Me(i)
				Dim removeItem As Boolean = False
				For Each whereItem As Where In Me.wheres
					
					Dim compare As Boolean = False
					Dim compareTo As Object = Nothing
					Dim thisProp as PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName)
					If thisProp.CanRead Then
						compareTo = thisProp.GetValue(item, Nothing)
						compare = True
					End If

					If compare Then
						Select Case whereItem.Comparison
							Case Comparison.Equals
								' Boxed values must match in type as well, so an Integer property
								' never equals a Long where value.
								If Not Object.Equals(compareTo, whereItem.ParameterValue) Then
									removeItem = True
									Exit For
								End If
						end Select
					End If
				Next
				If removeItem Then
					Me.Remove(item)
				End If
			Next
			Return Me

		End Function

	End Class

#End Region
End Namespace
