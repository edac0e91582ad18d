Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the PessoalEstagio class.
	''' </summary>
	<Serializable()> _
	Public Class PessoalEstagioCollection
		Inherits ActiveList(Of PessoalEstagio, PessoalEstagioCollection)
		Public Sub New()
		End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>PessoalEstagioCollection</returns>
		Public Function Filter() As PessoalEstagioCollection
			' Walks backwards so removing an item does not shift the ones still to be visited.
			for i as Integer = Me.Count - 1 to 0 Step -1
				Dim estagio as PessoalEstagio = Me(i)
				Dim removeItem as Boolean = False
				
				' An item is removed as soon as one criterion fails; with no criteria nothing is
				' removed.
				For Each whereItem As Where In wheres
					
					removeItem = False
					'get the property in story which matches the colname
					Dim prop as PropertyInfo = estagio.GetType().GetProperty(whereItem.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					
					If prop.CanRead Then
						Dim val as Object = prop.GetValue(estagio, Nothing)
						
						Select Case whereItem.Comparison
							
							' Only Equals criteria are applied; any other comparison keeps the
							' item.
							Case Comparison.Equals
							
							' Equals on boxed values also compares types, so an Integer property
							' never equals a Long parameter holding the same number.
							If Object.Equals(val, whereItem.ParameterValue) = False Then
								removeItem = True
								
							End If
						
						End Select
						
					End If
					
					If removeItem Then
						Me.Remove(estagio)
						Exit for
					End If
					
				Next
			Next
			' The collection is filtered in place and the same instance is returned.
			Return Me
			
		End Function
		
		
	End Class
End Namespace
