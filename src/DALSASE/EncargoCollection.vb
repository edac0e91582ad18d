' Holds a list of Encargo rows through SubSonic's ActiveList and can narrow it in memory. Filter
' drops each item whose property, named by an Equals where clause, differs from that clause's
' value. It changes and returns the same collection rather than a copy.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Collections.Generic
Imports System.Data


Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the Encargo class.
	''' </summary>
	<Serializable()> _
	Public Class EncargoCollection
	    Inherits ActiveList(Of Encargo, EncargoCollection)    
    	
	    Public Sub New()
	    End Sub
	    
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>EncargoCollection</returns>
		Public Function Filter() As EncargoCollection
			' Runs backward because Remove shifts later items down, so a forward loop would skip
			' the item after each removal.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As Encargo = Me(i)
				For Each whereClause As Where In wheres
					Dim isMatch As Boolean = False
					' The property lookup ignores case, so a clause column name that differs only
					' in case still finds the property.
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim compareTo As Object = pi.GetValue(item, Nothing)
						' Only Equals comparisons are evaluated; any other comparison leaves
						' isMatch False and keeps the item.
						Select Case whereClause.Comparison
							Case Comparison.Equals
								' isMatch is set when the item fails the clause, e.g. a clause
								' value of 5 against a property value of 3, which marks the item
								' for removal.
								If Not Object.Equals(compareTo, whereClause.ParameterValue) Then
									isMatch = True
								End If
								Exit Select
						End Select
					End If
					If isMatch Then
						Me.Remove(item)
						' Once the item is removed, its remaining clauses are skipped.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
				
	End Class
End Namespace
