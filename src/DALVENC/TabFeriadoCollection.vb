Imports System
Imports System.Data
Imports System.Collections.Generic

Imports SubSonic
Imports InovarMais.Core.Extensions
Imports System.Linq
Namespace LorroTix.DALVENC
	#Region "Tab_Feriado"
	''' <summary>
	''' Strongly-typed collection for the TabFeriado class.
	''' </summary>
	<System.Serializable()> _
	Public Class TabFeriadoCollection
		Inherits ActiveList(Of TabFeriado, TabFeriadoCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>TabFeriadoCollection</returns>
		Public Function Filter() As TabFeriadoCollection
			' Walks backwards so removing an item does not shift items not yet visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TabFeriado = Me(i)
				
				For Each whereVar As Where In wheres
					Dim bRemove As Boolean = False
					' Each criterion's ColumnName must name a property of TabFeriado.
					Dim pInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereVar.ColumnName)
					If pInfo.CanRead Then
						Dim val As Object = pInfo.GetValue(item, Nothing)
						' Only Equals criteria can remove an item; other comparisons keep it.
						Select Case whereVar.Comparison
							Case Comparison.Equals
								' Boxed Equals needs matching types: Integer 5 is not equal to
								' Long 5.
								If Not Object.Equals(val, whereVar.ParameterValue) Then
									bRemove = True
								End If
						End Select
					End If
					If bRemove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			' Filters in place and returns this same collection.
			Return Me
		End Function
		
	End Class
#End Region


End Namespace
