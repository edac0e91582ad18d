' Holds a typed SubSonic list of SintesesDisciplinaIntercalare records. Filter prunes the list in
' place against the base class's wheres and returns the same list, not a copy.
Imports SubSonic
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO

	<Serializable()> _
	Public Class SintesesDisciplinaIntercalareCollection
		Inherits ActiveList(Of SintesesDisciplinaIntercalare, SintesesDisciplinaIntercalareCollection)
		Public Sub New()

		End Sub

		Public Function Filter() As SintesesDisciplinaIntercalareCollection

			Dim i As Int32 = Me.Count - 1
			Dim p As Int32

			Dim u As SintesesDisciplinaIntercalare

			' Walks from the last index down to 0, so removing an item never shifts an element
			' that is still to be visited.
			For p = i To 0 Step -1

				u = Me(p)
				For Each w As Where In wheres

					Dim remove As Boolean = False

					' Finds the property by column name through case-insensitive reflection. Only
					' Equals conditions can remove an item, and the first failing condition
					' removes it.
					Dim p1 As PropertyInfo = u.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

					If p1.CanRead Then

						Dim val As Object = p1.GetValue(u, Nothing)

						Select Case w.Comparison

							Case Comparison.Equals
								If Not Object.Equals(val, w.ParameterValue) Then
									remove = True
								End If
								Exit Select

						End Select
					End If

					If remove Then
						Me.Remove(u)
						Exit For
					End If
				Next

			Next

			Return Me

		End Function

	End Class

End Namespace
