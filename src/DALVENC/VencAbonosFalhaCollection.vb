' Holds a SubSonic list of VencAbonosFalha records and filters it in memory against the list's
' where conditions, reading each named property by reflection.
Imports System.Reflection
Imports SubSonic
Imports LorroTix.DALVENC
Namespace LorroTix.DALVENC

<Serializable()> _
Public Class VencAbonosFalhaCollection
	Inherits ActiveList(Of VencAbonosFalha, VencAbonosFalhaCollection)

	Public Sub New()
	End Sub

	Public Function Filter() As VencAbonosFalhaCollection
		' Walks backward so removing an item does not shift unchecked ones. Only Equals conditions
		' apply; an item is removed at its first mismatch.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As VencAbonosFalha = Me(i)
			For Each column As Where In wheres
				Dim remove As Boolean = False
				Dim p As PropertyInfo = item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
				If p.CanRead Then
					Dim propVal As Object = p.GetValue(item, Nothing)
					Select Case column.Comparison
						Case Comparison.Equals
							If Not (Object.Equals(propVal, column.ParameterValue)) Then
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
