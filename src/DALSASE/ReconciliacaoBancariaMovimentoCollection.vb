' Strongly typed SubSonic list of ReconciliacaoBancariaMovimento records. Its Filter removes, in
' memory, the items that fail the list's where conditions and returns the same list.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the ReconciliacaoBancariaMovimento class.
	''' </summary>
	<Serializable()> _
	Public Class ReconciliacaoBancariaMovimentoCollection
	    Inherits ActiveList(Of ReconciliacaoBancariaMovimento, ReconciliacaoBancariaMovimentoCollection)
		
		Public Function Filter() As ReconciliacaoBancariaMovimentoCollection
		    ' Walks backward so removing an item does not shift the indices still to be visited;
		    ' an item is removed at its first failing condition.
		    For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ReconciliacaoBancariaMovimento = Me(i)
				For Each wh As Where In Me.wheres
					Dim remove As Boolean = False
					' Every condition's ColumnName must be the name of a public property of
					' the item, ignoring case.
					Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim colvalue As Object = pi.GetValue(item, Nothing)
						' Only Equals conditions are applied; a condition with any other
						' comparison never removes an item.
						Select Case wh.Comparison
							Case Comparison.Equals
								If Not Object.Equals(colvalue, wh.ParameterValue) Then
									remove = True
								End If
						End Select
						
					End If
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
