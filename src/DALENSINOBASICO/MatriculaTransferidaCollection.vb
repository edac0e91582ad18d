' Provides a typed SubSonic list of MatriculaTransferida records. Filter removes in memory every
' item that fails the list's Equals conditions and returns the same list.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the MatriculaTransferida class.
	''' </summary>
	<Serializable()> _
	Public Class MatriculaTransferidaCollection
		Inherits ActiveList(Of MatriculaTransferida, MatriculaTransferidaCollection)
		Public Sub New()
		End Sub
		
		Public Function Filter() As MatriculaTransferidaCollection
			' Walks backwards so that removing an item does not skip the next one. Each
			' Where.ColumnName is looked up as a property on the item. Only Equals comparisons can
			' remove an item, and any other comparison keeps it.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As MatriculaTransferida = Me(i)
				
				For Each Where As Where In Me.wheres
					Dim removeItem As Boolean = False
					Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName)
					
					If pi.CanRead Then
						Dim colValue As Object = pi.GetValue(item, Nothing)
						
						Select Case Where.Comparison
							
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(colValue, Where.ParameterValue) Then
									removeItem = True
								End If
						End Select
					End If
					
					If removeItem Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
		
	End Class
	
End Namespace
