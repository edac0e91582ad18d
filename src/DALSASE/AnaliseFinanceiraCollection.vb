' Typed list of AnaliseFinanceira records whose Filter method prunes the already loaded items in
' memory against the list's where conditions, reading each named property by reflection.
Option Explicit On
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Web.UI.WebControls
Imports SubSonic
Namespace LorroTix.DALSASE
	<System.Serializable()> _
	Public Class AnaliseFinanceiraCollection
		Inherits ActiveList(Of AnaliseFinanceira, AnaliseFinanceiraCollection)
		
		Public Sub New()
		
		End Sub
		
		''' <summary>
		''' Bulk filters the collection based on it's where clause
		''' </summary>
		Public Function Filter() As AnaliseFinanceiraCollection
			' in reverse!!  
			For i As Integer = Me.Count - 1 To 0 Step -1
				' Walking indexes from the end means a removal never shifts items still to be
				' visited.
				Dim item as AnaliseFinanceira = Me(i)
				For Each w As Where In wheres 
					Dim bRemove As Boolean = False
					Dim pi As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)         
						' Only Equals conditions can remove an item; any other comparison keeps
						' it.
						Select Case w.Comparison							
							Case Comparison.Equals
								If Not Object.Equals(val, w.ParameterValue)                           
									bREmove = True
								End If								
						End Select
									   
						If bRemove Then
							Me.Remove(item)
							' One failed condition is enough, so the remaining conditions for this
							' item are skipped.
							Exit For
						End If
					End If
				Next
			Next
			Return Me
		End Function

	End Class
End Namespace
