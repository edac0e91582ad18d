' Filters the loaded CalendarioReunioesOrdemTrabalho items in memory: each stored Where condition
' is matched to a public property found by case-insensitive reflection, and items failing an
' equality test are removed.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Controlled collection class for CalendarioReunioesOrdemTrabalho
	''' </summary>
	<Serializable()> _
	Public Class CalendarioReunioesOrdemTrabalhoCollection
		Inherits ActiveList(Of CalendarioReunioesOrdemTrabalho, CalendarioReunioesOrdemTrabalhoCollection)
		Public Sub New()
		End Sub
	
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>CalendarioReunioesOrdemTrabalhoCollection</returns>
		Public Function Filter() As CalendarioReunioesOrdemTrabalhoCollection
			' Walking backward keeps the remaining indexes valid when an item is removed during
			' the loop.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As CalendarioReunioesOrdemTrabalho = Me(i)
				For Each Where As [Where] In Me.wheres
					Dim remove As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty([Where].ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
		
					If pi.CanRead Then
						Dim itemValue As Object = pi.GetValue(item, Nothing)
						Select Case Where.Comparison
							Case Comparison.Equals
								If Not Object.Equals(itemValue, Where.ParameterValue) Then
									remove = True
								End If
							' Comparisons other than Equals never set remove, so they let every
							' item pass.
							Case Else
								'nothing right now
						End Select
					End If
			
					If remove Then
						Me.Remove(item)
						' One failed condition is enough, and leaving stops the removed item from
						' being tested again.
						Exit For
					End If
				Next
			Next
		
			 ' Returns this same instance, so the caller's collection itself has been changed.
			 Return Me
		End Function
		
	End Class
End Namespace
