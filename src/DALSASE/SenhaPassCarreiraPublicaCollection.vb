' Holds SenhaPassCarreiraPublica records and can prune them in memory: Filter reads each stored
' where condition's column as a property by reflection and removes the items that fail it.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the SenhaPassCarreiraPublica class.
	''' </summary>
	<Serializable()> _
	Public Class SenhaPassCarreiraPublicaCollection
		Inherits ActiveList(Of SenhaPassCarreiraPublica, SenhaPassCarreiraPublicaCollection)
		Public Sub New()
		End Sub
		
		Public Function Filter() As SenhaPassCarreiraPublicaCollection
			' Runs backwards so that removing an item doesn't shift the indexes not yet visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As SenhaPassCarreiraPublica = Me(i)
				For Each whereItem As Where In Me.wheres
					Dim hide As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName)
					If pi.CanRead Then
						Dim value As Object = pi.GetValue(item, Nothing)
						Select Case whereItem.Comparison
							' Only Equals is tested; other comparison kinds never hide an item.
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(value, whereItem.ParameterValue) Then
									hide = True
								End If
							End Select
						End If
						If hide Then
							Me.Remove(item)
							' Skips the remaining conditions once the item has been removed.
							Exit For
						End If
					Next
				Next
				Return Me
			End Function
		End Class
	End Namespace
