' Defines the list type for PessoalSubstTemporarium records. Its Filter method removes, in place,
' loaded items that fail any Equals condition in the base list's wheres, comparing the property
' named by each condition with its parameter value. Other comparison kinds never remove an item.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	<Serializable()> _
	Public Class PessoalSubstTemporariumCollection
	Inherits ActiveList(Of PessoalSubstTemporarium, PessoalSubstTemporariumCollection)
	Public Sub New()
		
	End Sub
	
	Public Function Filter() As PessoalSubstTemporariumCollection
		
		' Iterates backward so that removals leave the unvisited indices unchanged.
		For i as Integer = Me.Count - 1 To 0 Step -1
			Dim item As PessoalSubstTemporarium = Me(i)
			For Each w As Where In wheres
				Dim removeItem as Boolean = False
				Dim prop as System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If prop.CanRead Then
				Dim val As Object = prop.GetValue(item, Nothing)
				Select Case w.Comparison
				Case Comparison.Equals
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
