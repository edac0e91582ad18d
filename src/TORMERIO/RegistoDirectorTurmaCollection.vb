Option Strict Off



Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.TORMERIO
	<Serializable()> _
	Public Class RegistoDirectorTurmaCollection
		Inherits ActiveList(Of RegistoDirectorTurma, RegistoDirectorTurmaCollection)
		
		''' <summary>
		''' Returns this collection filtered by the where
		''' </summary>
		''' <remarks>Removes objects in this collection that don't match the where. Does not call the database</remarks>
		Public Function Filter() As RegistoDirectorTurmaCollection
			' Walks the list backwards so that removing an item does not shift the items still to
			' be visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As RegistoDirectorTurma = Me(i)
				For Each w As SubSonic.Where In wheres
					Dim shouldRemove As Boolean = False
					Dim pi As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						
						Select Case w.Comparison
							' Only Equals conditions are applied. A where clause with any other
							' comparison never removes an item.
							Case Comparison.Equals
								If Not Object.Equals(val, w.ParameterValue) Then
									shouldRemove = True
								End If
						End Select
					End If
					
					If shouldRemove Then
						Me.Remove(item)
						Exit For
					End If
				Next 
			Next 
			Return Me
		End Function
		
	End Class
	
End Namespace
