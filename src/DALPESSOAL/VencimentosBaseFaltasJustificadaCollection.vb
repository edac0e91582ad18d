' Holds a list of VencimentosBaseFaltasJustificada records and can prune it in memory. Filter
' drops each item whose property value fails an Equals condition in the wheres list, then returns
' the same list.
Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection

Imports SubSonic

Namespace LorroTix.DALPESSOAL
	#Region "VencimentosBaseFaltasJustificadaCollection Class"
	''' <summary>
	''' Represents a collection of VencimentosBaseFaltasJustificada objects.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosBaseFaltasJustificadaCollection
	Inherits ActiveList(Of VencimentosBaseFaltasJustificada, VencimentosBaseFaltasJustificadaCollection)

		Public Sub New()
		End Sub

		Public Function Filter() As VencimentosBaseFaltasJustificadaCollection
			' Walks backwards so that removing an item leaves unvisited indexes unchanged.
			' Property names match case-insensitively, and comparisons other than Equals never
			' remove an item.
			For i As Integer = Count - 1 To 0 Step -1
				Dim item As VencimentosBaseFaltasJustificada = Me(i)
				For Each w As Where In wheres
					Dim toRemove As Boolean = False
					Dim prop As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

					If prop.CanRead Then
						Dim value As Object = prop.GetValue(item, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(value, w.ParameterValue) Then
									toRemove = True
								End If
						End Select
					End If

					If toRemove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class
	#End Region
End Namespace
