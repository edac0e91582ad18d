' A typed SubSonic list of MunicipioExpVencimento rows whose Filter method narrows the
' already-loaded items in memory against the collection's where conditions, removing items in
' place and returning the same list.
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the MunicipioExpVencimento class.
	''' </summary>
	<Serializable()> _
	Public Class MunicipioExpVencimentoCollection
		Inherits ActiveList(Of MunicipioExpVencimento, MunicipioExpVencimentoCollection)
		
		Public Sub New()
		End Sub
		
		Public Function Filter() As MunicipioExpVencimentoCollection
			
			' Walks backwards so that removing the current item never shifts an item not yet
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step - 1
				Dim item As MunicipioExpVencimento = Me(i)
				
				For Each col As SubSonic.Where In wheres
					Dim removeItem As Boolean = False
					Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					
					If prop.CanRead Then
						Dim val As Object = prop.GetValue(item, Nothing)
						
						' Only Equals comparisons remove items; any other comparison keeps the
						' item.
						Select Case col.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(val, col.ParameterValue) Then
									removeItem = True
								End If
							
							Case Else
						End Select
					End If
					
					' Stops checking at the first failed condition, since the item is already
					' removed.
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
