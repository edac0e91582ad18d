' Filters a list of M_RoteiroMoitum records in memory against the where clauses held by the
' ActiveList base. Each item that fails an equality clause is removed, and the same list, now
' shorter, is returned.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.TORMERIO
	<Serializable()> _
	Public Class M_RoteiroMoitumCollection
		Inherits ActiveList(Of M_RoteiroMoitum, M_RoteiroMoitumCollection)
		
		Public Sub New()
		End Sub
		
		Public Function Filter() As M_RoteiroMoitumCollection
			' Walks from the last index down, so removing an item never shifts the indexes still
			' to be visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As M_RoteiroMoitum = Me(i)
				For Each w As Where In Me.wheres
					Dim removeItem As Boolean = False
					' w.ColumnName must match a public property name, ignoring case. If nothing
					' matches, prop is Nothing.
					Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If prop.CanRead Then
						Dim val As Object = prop.GetValue(item, Nothing)
						' Only Equals clauses can remove an item; any other comparison leaves it
						' in the list.
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(val, w.ParameterValue) Then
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
		End Function
		
	End Class
	
End Namespace
