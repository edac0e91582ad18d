' Holds a list of SenhaPassCircuito records and narrows it in memory: Filter keeps only items
' whose named property equals the value of every Equals condition in wheres.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' Strongly-typed collection for the SenhaPassCircuito class.
    ''' </summary>
	<Serializable()> _
	Public Class SenhaPassCircuitoCollection
        Inherits ActiveList(OF SenhaPassCircuito, SenhaPassCircuitoCollection)
    
		Public Sub New()
		End Sub

		Public Function Filter() As SenhaPassCircuitoCollection
			' Walks backward so removing an item never shifts an unvisited index; a mismatch
			' removes the item, and other comparison kinds remove nothing.
			For i As Integer = Me.Count - 1 To 0 step -1
				Dim item As SenhaPassCircuito = Me(i)
				For Each w As Where In wheres
					Dim isMatch As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName)
					If pi.CanRead Then
						Dim comparand As Object
						comparand = pi.GetValue(item, Nothing)
						Select Case w.Comparison
							Case Comparison.Equals
								If Not Object.Equals(comparand, w.ParameterValue) Then
									isMatch = True
								End If
						End Select
					End If
					If isMatch Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			
			Return Me
		End Function
    
    End Class
End Namespace
