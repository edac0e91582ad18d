' Removes from the loaded collection every row whose property, found by name regardless of case,
' does not equal the value of an Equals condition in wheres. It returns the same trimmed
' collection.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the DescontosFCT class.
''' </summary>
<Serializable()> _
Public Class DescontosFCTCollection
    Inherits ActiveList(Of DescontosFCT, DescontosFCTCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As DescontosFCTCollection
		' Walks the list backwards so that removing a row does not shift the rows still to be
		' visited.
		for i as integer = Me.Count - 1 to 0 step -1
			Dim row as DescontosFCT = Me(i)
			for each wh as Where in wheres
				Dim _val As Boolean = False
				Dim colValue As Object = nothing
				Dim p As System.Reflection.PropertyInfo = row.GetType.GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				if p.CanRead Then
					colValue = p.GetValue(row, Nothing)
					Select case wh.Comparison
						Case Comparison.Equals
							if Not Object.Equals(colValue, wh.ParameterValue) Then
								_val = True
                            End If
					End Select
				End If

				' A single failed condition removes the row, and Exit For stops checking the
				' remaining conditions against a row that is already gone.
				If _val Then
					Me.Remove(row)
					Exit For
				End If
			Next
		Next
		return Me
	End Function

End Class
End Namespace
