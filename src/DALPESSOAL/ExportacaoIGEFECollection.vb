' Holds a typed list of ExportacaoIGEFE records and can filter it in memory against the list's
' equality conditions, using reflection to read each property by column name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Linq

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the ExportacaoIGEFE class.
	''' </summary>
	<Serializable()>
	Public Class ExportacaoIGEFECollection
		Inherits ActiveList(Of ExportacaoIGEFE, ExportacaoIGEFECollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria.    This is an in-memory filter
		''' </summary>
		''' <returns>ExportacaoIGEFECollection</returns>
		Public Function Filter() As ExportacaoIGEFECollection

			' Walks backwards so that removing an item does not shift the positions still to be
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step -1

				Dim item As ExportacaoIGEFE = Me(i)

				For Each Where As SubSonic.Where In Me.wheres

					Dim remove As Boolean = False
					' Finds the property matching the condition's column name, ignoring case.
					Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If pi.CanRead Then

						Dim value As Object = pi.GetValue(item, Nothing)

						' Only equality conditions can remove an item; other comparisons leave it
						' in place.
						Select Case Where.Comparison

							Case SubSonic.Comparison.Equals

								If (Not Object.Equals(value, Where.ParameterValue)) Then

									remove = True

								End If

						End Select

					End If

					If remove Then

						Me.Remove(item)

						' Once an item is removed, its remaining conditions are skipped.
						Exit For

					End If

				Next

			Next

			Return Me

		End Function

	End Class

End Namespace
