' Holds a list of TabelaNiveis_2014 records and narrows it in memory by the Where criteria stored
' on the list. Filter removes, in place, each item that fails any criterion and returns the same
' instance.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Linq
Imports System.Web

Namespace LorroTix.DALVENC
	''' <summary>
	''' Strongly-typed collection for the TabelaNiveis_2014 class.
	''' </summary>
	<Serializable()> _
	Public Class TabelaNiveis_2014Collection
		Inherits ActiveList(Of TabelaNiveis_2014, TabelaNiveis_2014Collection)
		
		Public Sub New()

		End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>TabelaNiveis_2014Collection</returns>
		Public Function Filter() As TabelaNiveis_2014Collection
			' Walking backwards means removing item i leaves the indexes still to be visited
			' unchanged.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TabelaNiveis_2014 = Me(i)
				For Each wheres As Where In Me.wheres
					Dim removeItem As Boolean = False
					
					' Matches the criterion's column name to a public instance property, ignoring
					' case.
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wheres.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case wheres.Comparison 
						
							' Only Equals is tested, so no item is removed under any other
							' comparison. Object.Equals needs matching boxed types, so Integer 5
							' against Long 5 counts as unequal.
							Case Comparison.Equals
								If Not Object.Equals(val, wheres.ParameterValue) Then
									removeItem = True
								End If
						End Select
					End If
					If removeItem Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End function
		
	End Class

End Namespace
