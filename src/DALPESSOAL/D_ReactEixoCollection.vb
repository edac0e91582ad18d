' A typed list of D_ReactEixo records whose Filter method removes items in place that fail
' equality conditions held in the inherited wheres collection.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Linq
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the D_ReactEixo class.
	''' </summary>
	<Serializable> _
	Public Class D_ReactEixoCollection
		Inherits ActiveList(Of D_ReactEixo, D_ReactEixoCollection)
		Public Sub New()

		End Sub


		Public Function Filter() As D_ReactEixoCollection
			' Walks backward so that removing an item never shifts the indices still to be
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim entry As D_ReactEixo = Me(i)
				For Each whereItem As Where In wheres
					Dim shouldRemove As Boolean = False
					' The property is matched to the condition's column name, ignoring case.
					Dim prop As PropertyInfo = entry.GetType().GetProperty(whereItem.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If prop.CanRead Then
						Dim val As Object = prop.GetValue(entry, Nothing)
						Select Case whereItem.Comparison
							Case Comparison.Equals
								If Not Object.Equals(val, whereItem.ParameterValue) Then
									shouldRemove = True
								End If
								Exit Select
							' Comparisons other than Equals never cause removal.
							Case Else
								Exit Select
						End Select
					End If
					If shouldRemove Then
						Me.Remove(entry)
						' Stops checking conditions once the item is removed.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class

End Namespace
