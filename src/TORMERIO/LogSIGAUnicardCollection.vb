' A list of LogSIGAUnicard records that can be narrowed in memory. It reads each Where's column as
' a property by reflection, with case ignored, and drops items whose value is not equal to it.
Imports SubSonic

Namespace LorroTix.TORMERIO
<Serializable()> _
Public Class LogSIGAUnicardCollection
    Inherits ActiveList(Of LogSIGAUnicard, LogSIGAUnicardCollection)
	Public Sub New()
	End Sub

	Public Function Filter() As LogSIGAUnicardCollection
		' Iterates backwards so removals do not skip items, and returns the same list instance.
		' Only Equals conditions remove an item, and a single failing condition is enough.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As LogSIGAUnicard = Me(i)
			For Each Where As Where In Wheres
				Dim remove As Boolean = False
				Dim prop As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

				If prop.CanRead Then
					Dim val As Object = prop.GetValue(item, Nothing)
					Select Case Where.Comparison
 						Case SubSonic.Comparison.Equals
							If Not Object.Equals(val, Where.ParameterValue) Then
								remove = True
							End If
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
