Imports System
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALVENC
	''' <summary>
	''' An ActiveList-style class for working with multiple SubRefeicaoFalta objects.
	''' This class is generated and you should use it for convenience.
	''' </summary>
	<Serializable()> Public Class SubRefeicaoFaltaCollection
		Inherits ActiveList(Of SubRefeicaoFalta, SubRefeicaoFaltaCollection)

		''' <summary>
		''' Removes, in place, every item for which any Equals clause fails, then returns this same
		''' list. Clause names must match property names, and other comparison types are ignored.
		''' </summary>
		Public Function Filter() As SubRefeicaoFaltaCollection

			Dim i As Int32 = 0
			' Walking backward keeps the indexes still to be visited valid after a removal.
			For i = Me.Count - 1 To 0 Step -1

				Dim obj As SubRefeicaoFalta = Me.Item(i)

				For Each whereClause As Where In wheres

					Dim shouldRemove As Boolean = False

					Dim prop As PropertyInfo = GetType(SubRefeicaoFalta).GetProperty(whereClause.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

					If prop.CanRead Then

						'the property will have a value - that's the Parent value
						Dim parentValue As Object = prop.GetValue(obj, Nothing)

						Select Case whereClause.Comparison

							Case Comparison.Equals

								If Not Object.Equals(parentValue, whereClause.ParameterValue) Then shouldRemove = True

						End Select

					End If

					If shouldRemove Then
						Me.Remove(obj)
						' Once an item is removed, its remaining clauses are not checked.
						Exit For
					End If
				Next

			Next
			Return Me
		End Function

	End Class
End Namespace
