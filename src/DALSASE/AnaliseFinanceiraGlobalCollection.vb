' Supplies a typed SubSonic list of AnaliseFinanceiraGlobal records whose Filter prunes loaded
' items in memory, walking from the end and removing each item whose property differs from the
' value of any Equals where clause.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
	#Region "Collection"
	''' <summary>
	''' Strongly-typed collection for the AnaliseFinanceiraGlobal class.
	''' </summary>
	<Serializable()> _
	Public Class AnaliseFinanceiraGlobalCollection
		Inherits ActiveList(Of AnaliseFinanceiraGlobal, AnaliseFinanceiraGlobalCollection)
		
		Public Function Filter() As AnaliseFinanceiraGlobalCollection
			Dim i As Integer = Me.Count - 1
			Dim obj As AnaliseFinanceiraGlobal
			Do Until i < 0
				obj = Me(i)
				For Each colWhere As Where In Me.wheres
					Dim isMatch As Boolean = False
					Dim property_ As Reflection.PropertyInfo = obj.GetType().GetProperty(colWhere.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
					If property_.CanRead Then
						Dim v1 As Object = property_.GetValue(obj, Nothing)
						Select Case colWhere.Comparison
							Case Comparison.Equals
								Dim v2 As Object = colWhere.ParameterValue
								' Object.Equals also compares boxed types, so an Integer clause
								' value never equals a Double property of the same amount.
								If Not Object.Equals(v1, v2) Then
									isMatch = True 
								End If
						End Select
					End If
					If isMatch Then
						Me.Remove(obj)
						Exit For
					End If
				Next
				i -= 1
			Loop   
			Return Me
		End Function
	End Class
	#End Region
End Namespace
