' Trims the loaded rows in place, dropping any row whose property, found by reflection from a
' where clause's column, fails an equality clause.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
	''' <summary>
	''' Collection class for the FicheiroIRSValoresLOG table.
	''' </summary>
	<Serializable()> _
	Public Class FicheiroIRSValoresLOGCollection
	Inherits ActiveList(Of FicheiroIRSValoresLOG, FicheiroIRSValoresLOGCollection)
		Public Function Filter() As FicheiroIRSValoresLOGCollection
			' Runs backwards so removals don't shift unvisited rows.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As FicheiroIRSValoresLOG = Me(i)
				For Each col As Where In Me.wheres
					Dim remove As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						' Other comparison types never remove a row.
						Select Case col.Comparison
							Case Comparison.Equals
								If Not Object.Equals(val, col.ParameterValue) Then
									remove = True
								End If
						End Select
					End If
					If remove Then
						Me.Remove(item)
						' The row is gone, so its remaining clauses are skipped.
						Exit For
					End If
				Next
			Next
			' Same instance is returned, allowing chained calls.
			Return Me
		End Function

	End Class
End Namespace
