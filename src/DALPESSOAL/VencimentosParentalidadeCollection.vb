Option Explicit On 
Option Strict On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the VencimentosParentalidade class.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosParentalidadeCollection
		Inherits ActiveList(Of VencimentosParentalidade, VencimentosParentalidadeCollection)
		
		''' <summary>
		''' Filter the collection based on the inclusive property filters added to the collection
		''' </summary>
		''' <remarks>This works in-memory, so you'll need your full collection before performing a filter, and remember
		''' that it will only test equality and work with one property at a time.</remarks>
		Public Function Filter() As VencimentosParentalidadeCollection
			' Walks backwards so that Remove does not shift the items still to be visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As VencimentosParentalidade = Me(i)
				' Every filter must hold. One failed equality removes the item and stops checking
				' it, while comparisons other than Equals never remove anything.
				For Each col As SubSonic.Where In wheres
					Dim remove As Boolean = False
					Dim itemType = item.GetType()
					' The Where column name is looked up as a property name on the item, so it
					' must match the property name.
					Dim myProperty = itemType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If Not myProperty.CanRead Then
						Continue For
					End If
					Dim val As Object = myProperty.GetValue(item, Nothing)
					Select Case col.Comparison
						
						Case SubSonic.Comparison.Equals
							If Not Object.Equals(val, col.ParameterValue) Then remove = True								
							Exit Select
						
					End Select				
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			' Filters this collection in place and returns the same collection, not a copy.
			Return Me
		End Function		
		
	End Class
End Namespace
