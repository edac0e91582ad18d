' Filters this list in place by its Where conditions, removing items whose property fails an
' Equals check, and returns the same list.
Imports System.Data.SqlClient
Imports SubSonic

Namespace LorroTix.TORMERIO
''' <summary>
''' Controlled collection class for RegistoDisciplinar
''' </summary>
<Serializable> _
Public Class RegistoDisciplinarCollection
  Inherits ActiveList(Of RegistoDisciplinar, RegistoDisciplinarCollection)
  Public Sub New()
  End Sub
  
	Public Function Filter() as RegistoDisciplinarCollection
	' Walking backwards lets removals leave unvisited indices unchanged.
	For i as Integer = Me.Count - 1 to 0 Step - 1
		Dim item as RegistoDisciplinar = Me(i)
			Dim remove as Boolean
			For Each w as Where in wheres
				remove=false
				' Property lookup ignores case, matching the condition's column name.
				Dim pi as System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If pi.CanRead Then
					Dim val as Object = pi.GetValue(item,nothing)
					Select Case w.Comparison
						Case Comparison.Equals
							If Not Object.Equals(val, w.ParameterValue) Then
								remove=True
							End If
						' Other comparisons never remove an item.
						Case Else
				     
					End Select
				End If
				If remove Then
					Me.Remove(item)
					' Leaves once removed, so each item is removed once.
					Exit For
				End If
			Next
		Next
		Return Me
  End Function
  
	End Class
End Namespace
