' Holds a list of MotivoNaoSujeitoAvaliacao records and narrows it in memory against the where
' conditions accumulated in the inherited list, reading each record's properties by reflection.
Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Reflection
Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' A class which represents a filterable list of MotivoNaoSujeitoAvaliacao
'''</summary>
<Serializable()> _
Public Class MotivoNaoSujeitoAvaliacaoCollection
	Inherits ActiveList(Of MotivoNaoSujeitoAvaliacao, MotivoNaoSujeitoAvaliacaoCollection)
	
	Public Sub New()
	End Sub
	
	Public Function Filter() As MotivoNaoSujeitoAvaliacaoCollection
		' The loop walks backwards so that removing an item never shifts the indices still to be
		' visited.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As MotivoNaoSujeitoAvaliacao = Me(i)
				For Each Where As Where In wheres
					Dim remove As Boolean = False
					Dim pi As PropertyInfo = item.GetType().GetProperty(Where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If pi.CanRead Then
					    Dim val As Object = pi.GetValue(item, Nothing)
						' Only equality conditions can drop an item, and any other comparison
						' leaves it in place.
						Select Case Where.Comparison
							Case SubSonic.Comparison.Equals
						        If Not Object.Equals(val, Where.ParameterValue) Then
						            remove = True
						        End If
						End Select
					End If
					
					' Once the item is removed, its remaining conditions are skipped.
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
		Next
		Return Me
	End Function
End Class
End Namespace
