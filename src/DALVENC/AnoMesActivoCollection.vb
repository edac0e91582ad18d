' Trims the collection in memory so that only items whose properties equal every Equals condition
' in its wheres list remain, reading each property by reflection with a case-insensitive name
' match.
Imports System
Imports SubSonic.Utilities
Imports SubSonic

Namespace LorroTix.DALVENC
	''' <summary>
	''' Strongly-typed collection for the AnoMesActivo class.
	''' </summary>
	<Serializable()> _
	Public Class AnoMesActivoCollection
		Inherits ActiveList(Of AnoMesActivo, AnoMesActivoCollection)		
Public Function Filter() As AnoMesActivoCollection

    ' Walking from the last index down keeps each removal from shifting items that have not yet
    ' been visited.
    For i As Integer = Me.Count - 1 To 0 Step -1
	
        Dim item As AnoMesActivo = Me(i)

        For Each w As Where In Me.wheres
			
			Dim isMatch As Boolean = False
			
            Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
			
			If pi.CanRead Then
			
                Dim val As Object = pi.GetValue(item, Nothing)

                Select Case w.Comparison

                    Case Comparison.Equals
                        ' isMatch marks a mismatch here, so an unequal value removes the item.
                        ' Comparisons other than Equals never remove anything.
                        If Not Object.Equals(val, w.ParameterValue) Then
                            isMatch = True
                        End If
                End Select
				
			End If


            If isMatch Then
                Me.Remove(item)
                Exit For
            End If
        Next
    Next

    Return Me
End Function
	End Class
End Namespace
