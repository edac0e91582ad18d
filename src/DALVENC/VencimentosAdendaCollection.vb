' Holds an in-memory list of VencimentosAdenda records. Its Filter method removes every item whose
' property value does not equal the parameter of a stored Equals where clause. Properties are
' matched to where columns by name, ignoring case, and clauses with any other comparison are
' ignored.
Imports SubSonic
Namespace LorroTix.DALVENC
	#Region "VencimentosAdendaCollection"

	''' <summary>
	''' Collection or a list of VencimentosAdenda objects.
	''' </summary>
	<Serializable> _
	Public Class VencimentosAdendaCollection
		Inherits ActiveList(Of VencimentosAdenda, VencimentosAdendaCollection)
		
		
#Region ".ctors"
	Public Sub New()
	End Sub
	
#End Region

#Region "Design Time Filter (Mirrors the Queryable Object)"
	''' <summary>
	''' Filter the collection based on some stored values
	''' </summary>
	Public Function Filter() As VencimentosAdendaCollection
		' The backward walk keeps the indices of unvisited items stable as items are removed.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As VencimentosAdenda = Me(i)
			For Each w As SubSonic.Where In Me.wheres
				Dim removeItem As Boolean = False
				Dim compare As System.Reflection.PropertyInfo = GetType(VencimentosAdenda).GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If compare.CanRead Then
					Dim val As Object = compare.GetValue(item, Nothing)
					Select Case w.Comparison
						Case Comparison.Equals
							If Not Object.Equals(val, w.ParameterValue) Then
								removeItem = True
								Exit Select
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

#End Region

End Class

#End Region
End Namespace
