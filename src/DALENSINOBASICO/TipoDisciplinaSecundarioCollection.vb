Imports SubSonic
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Linq
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' A serializable SubSonic ActiveList of TipoDisciplinaSecundario records whose Filter prunes
	''' the list in place against the inherited wheres conditions, read by reflection.
	''' </summary>
	<Serializable()> _
	Public Class TipoDisciplinaSecundarioCollection
		Inherits ActiveList(Of TipoDisciplinaSecundario, TipoDisciplinaSecundarioCollection)
		Public Sub New()
		End Sub
		''' <summary>
		''' Same filter as TipoAvaliacaoSecundarioCollection: keeps only items equal to every Equals
		''' condition, iterating backwards so that in-place removal skips nothing.
		''' </summary>
		Public Function Filter() As TipoDisciplinaSecundarioCollection
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TipoDisciplinaSecundario = Me(i)
				For Each w As Where In wheres
					' Turns True only when an Equals condition fails, so conditions of other
					' comparisons never remove an item.
					Dim isMatch As Boolean = False
					Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName)
					If prop.CanRead Then
						Dim compareTo As Object = prop.GetValue(item, Nothing)
						Select Case w.Comparison
							Case Comparison.Equals
								If (Not Object.Equals(compareTo, w.ParameterValue)) Then
									isMatch = True
								End If
						End Select
					End If
					If isMatch Then
						Me.Remove(item)
						' With wheres Name=A and Code=1, an item with Name=B is dropped after the
						' first check.
						Exit For
					End If
				Next
			Next
			' Returns the same pruned instance, not a copy.
			Return Me
		End Function


	End Class

End Namespace
