' Gives the FolhaCofreMovimento list an in-place Filter that drops each item whose property, found
' by column name regardless of case, differs from an Equals condition in wheres.
Option Strict Off

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient

Imports SubSonic
Imports SubSonic.Utilities
Imports System.Reflection


Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the FolhaCofreMovimento class.
	''' </summary>
	<Serializable()> _
	Public Class FolhaCofreMovimentoCollection
		Inherits ActiveList(Of FolhaCofreMovimento, FolhaCofreMovimentoCollection)

		Public Sub New()
		End Sub
		Public Function Filter() As FolhaCofreMovimentoCollection
			' Runs backward so that removals do not skip items; other comparison kinds never
			' remove anything, and the same list is returned.
			For index As Integer = Me.Count - 1 To 0 Step -1
				Dim item As FolhaCofreMovimento = Me(index)

				For Each col As SubSonic.Where In Me.wheres
					Dim isRemovable As Boolean = False
					Dim prop As PropertyInfo = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

					If prop.CanRead Then
						Dim val As Object = prop.GetValue(item, Nothing)
						Select Case col.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(val, col.ParameterValue) Then
									isRemovable = True
								End If
						End Select
					End If

					If isRemovable Then
						Me.Remove(item)
						Exit For
					End If


				Next
			Next
			Return Me
		End Function


	End Class

End Namespace
