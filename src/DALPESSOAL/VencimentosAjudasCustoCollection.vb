' Typed list of VencimentosAjudasCusto records. Its Filter method removes, in place, every item
' that fails an equality condition in the list's where clauses, matching each clause to a property
' by name while ignoring case.
Option Explicit On
Option Strict On

Imports System
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.Data
Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the VencimentosAjudasCusto class.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosAjudasCustoCollection
		Inherits ActiveList(Of VencimentosAjudasCusto, VencimentosAjudasCustoCollection)

		Public Sub New()
		End Sub

		Public Function Filter() As VencimentosAjudasCustoCollection

			' Walks backwards, so removing an item does not shift the indexes still to be visited.
			For x As Integer = Me.Count - 1 To 0 Step -1
				Dim item As VencimentosAjudasCusto = Me(x)

				For Each where As Where In Me.wheres

					Dim remove As Boolean = False

					Dim prop As PropertyInfo = item.GetType().GetProperty(where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

					If prop.CanRead Then
						Dim propVal As Object = prop.GetValue(item, Nothing)

						Select Case where.Comparison
							Case Comparison.Equals
								If Not Object.Equals(propVal, where.ParameterValue) Then
									remove = True
								End If
						End Select
					End If

					' One failed clause is enough to remove an item; Exit For stops checking the
					' remaining clauses for an item already removed.
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next

			Return Me

		End Function

    End Class

End Namespace
