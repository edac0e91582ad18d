' Narrows a list of Log records in place, removing each record whose named property is unequal to
' a value in one of the list's stored conditions.
Imports System
Imports System.Data
Imports SubSonic
Imports System.Collections.Generic

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the Log class.
	''' </summary>
	<Serializable()> _
	Public Class LogCollection
		Inherits ActiveList(Of Log, LogCollection)
		Public Sub New()
		End Sub
		
		#Region "Filter"
		Public Function Filter() As LogCollection
			' Counts down so a removal never shifts records still to check.
			Dim i As Integer = Me.Count - 1
			While (i >= 0)
				Dim o As Log = Me(i)
				For Each w As Where In Me.wheres
					Dim bRemove As Boolean = False
					' Column names match properties case-insensitively.
					Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim columnValue As Object = pi.GetValue(o, Nothing)
						' Only Equals conditions can remove a record.
						Select Case w.Comparison
						
							Case Comparison.Equals
								If Not Object.Equals(columnValue, w.ParameterValue) Then
									bRemove = True
								End If
						End Select
					End If
					
					If bRemove Then
						Me.Remove(o)
						' One failed condition suffices.
						Exit For
					End If
				Next
				i = i - 1
			End While
			' Returns this same, now smaller, list.
			Return Me
		End Function
		#End Region
		
	End Class
	
End Namespace
