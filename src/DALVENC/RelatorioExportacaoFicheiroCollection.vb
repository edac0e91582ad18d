#Region " Imports "
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Collections.Generic


#End Region


Namespace LorroTix.DALVENC


	''' <summary>
	''' Strongly-typed collection for the RelatorioExportacaoFicheiro class.
	''' </summary>
    <Serializable()> _
	Public Class RelatorioExportacaoFicheiroCollection
		Inherits ActiveList(Of RelatorioExportacaoFicheiro, RelatorioExportacaoFicheiroCollection)
		Public Sub New()
		End Sub
		
		
		#Region " From Filter "
		''' <summary>
		''' Rebuilds the current collection, applying a filter based on the values
		''' of the current object properties. To filter on a given property, simply
		''' set the value, and filter on it. You can chain filters together, and reset
		''' them by calling RemoveFilter. To just reset all the filters, just call Filter
		''' without any parameters or clauses.
		''' </summary>
		''' <returns>a RelatorioExportacaoFicheiroCollection</returns>
		Public Function Filter() As RelatorioExportacaoFicheiroCollection
			' Runs backwards so that removals do not skip items. The collection itself is changed
			' and returned.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As RelatorioExportacaoFicheiro = Me(i)
				For Each whereClause As SubSonic.Where In wheres
					Dim remove As Boolean = false
					' The column name is resolved as a public property name on the item.
					Dim val As Object = item.GetType.GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).GetValue(item,nothing)
					Select Case whereClause.Comparison
						Case Comparison.Equals
							If Not Object.Equals(val, whereClause.ParameterValue) Then
								remove = true
							End If
						' Only Equals is supported. Any other comparison throws, and removals
						' already made are kept.
						Case Else
							'unsupported comparison types
							Throw New NotSupportedException(whereClause.Comparison.ToString & " is not supported in Filter() method")
					End Select
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function  

		#End Region
		
			
	End Class

End Namespace
