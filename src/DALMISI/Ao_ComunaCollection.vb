Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALMISI
''' <summary>
''' Controller class for dbo.AO_Comuna
''' </summary>
<Serializable()> _
Public Class Ao_ComunaCollection
    Inherits ActiveList(Of Ao_Comuna, Ao_ComunaCollection)
    Public Sub New()
    End Sub

	''' <summary>
	''' Filters an existing collection based on the set criteria. This is an in-memory filter
	''' </summary>
	''' <returns>Ao_ComunaCollection</returns>
		Public Function Filter() As Ao_ComunaCollection
			' Works like Agrupamentos_MisiCollection.Filter: it walks backwards so removals skip
			' nothing, applies only Equals clauses, and trims and returns this collection itself.
			for i as Integer = Me.Count - 1 to 0 step -1
				Dim item As Ao_Comuna = Me(i)
				For Each where As Where In [wheres]
					Dim remove As Boolean = false
					
					' ColumnName must match a property name of Ao_Comuna, ignoring case.
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, nothing)
						Select Case where.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(val, where.ParameterValue) Then remove = True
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
