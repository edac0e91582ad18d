' A strongly typed list of Descontosss records. Its Filter method removes, in memory, every item
' whose properties do not equal the list's Equals conditions in wheres, reading each property by
' reflection and returning the same list.
Imports SubSonic

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the Descontosss class.
''' </summary>
<Serializable()> _
Partial Public Class DescontosssCollection
	Inherits ActiveList(Of Descontosss, DescontosssCollection)
	Public Sub New()
	End Sub
	
	 Public Function Filter() As DescontosssCollection
		 ' Walks from the last index down, so removing an item does not shift items not yet
		 ' visited; only Equals comparisons can cause removal.
		 For i as Integer = Me.Count - 1 To 0 Step - 1
			Dim item As Descontosss = Me(i)
			For Each w As SubSonic.Where In wheres
				Dim shouldRemove As Boolean = False
				Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If pi.CanRead Then
					Dim val As Object = pi.GetValue(item, Nothing)
					Select Case w.Comparison
						Case SubSonic.Comparison.Equals
							If Not Object.Equals(val, w.ParameterValue) Then
								shouldRemove = True
							End If
					End Select
				End If
				If shouldRemove Then
					Me.Remove(item)
					Exit For 'wheres
				End If
			Next
		 Next
	     Return Me
	End Function
End Class
End Namespace
