' Typed SubSonic list of D_AtualizacaoDado rows, whose Filter prunes the loaded items in memory
' against the list's where clauses.
Option Strict On
Option Explicit On

Imports System
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient

Namespace LorroTix.DALPESSOAL
	
	''' <summary>
	''' Strongly-typed collection for the D_AtualizacaoDado class.
	''' </summary>
	<Serializable()>
	Public Class D_AtualizacaoDadoCollection
		Inherits ActiveList(Of D_AtualizacaoDado, D_AtualizacaoDadoCollection)
		
		Public Sub New()
			MyBase.New()
		End Sub
		
		Public Function Filter() As D_AtualizacaoDadoCollection
			' Walks backwards so removing an item doesn't shift indexes not yet visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As D_AtualizacaoDado = Me(i)
				For Each where As SubSonic.Where In Me.wheres
					Dim remove As Boolean = False
					Dim prop As PropertyInfo = item.GetType().GetProperty(where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					
					If prop.CanRead Then
						Dim val As Object = prop.GetValue(item, Nothing)
						' Only Equals clauses can remove an item; any other comparison keeps it.
						Select Case where.Comparison
							Case SubSonic.Comparison.Equals
								remove = Not Object.Equals(val, where.ParameterValue)
						End Select
						
					End If
					If remove Then
						Me.Remove(item)
						' Stops checking clauses once the item is removed, so it is removed at
						' most once.
						Exit For
					End If
				Next
			Next
			' Returns this same list, pruned in place.
			Return Me
		End Function
		
	End Class
	
End Namespace
