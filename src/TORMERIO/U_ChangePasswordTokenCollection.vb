' Holds a list of change-password token records that can be narrowed in place by the where
' conditions kept by the base list, removing every item whose named public property fails an
' equality condition.
Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.TORMERIO
	''' <summary>
	''' Strongly-typed collection for the U_ChangePasswordToken class.
	''' </summary>
	<Serializable()> _
	Public Class U_ChangePasswordTokenCollection
		Inherits ActiveList(Of U_ChangePasswordToken, U_ChangePasswordTokenCollection)
		Public Sub New()
		End Sub
        
		Public Function Filter() As U_ChangePasswordTokenCollection
			' Walks from the last index down, so removing an item never shifts an index still to
			' be visited; with three items, removing index 2 leaves 0 and 1 where they were.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As U_ChangePasswordToken = Me(i)
				For Each condition As Where In wheres
					Dim _IsMatch As Boolean = True
					Dim _property = item.[GetType]().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If _property.CanRead Then
						Dim propValue As Object = _property.GetValue(item, Nothing)
						' Only Equals comparisons are tested, and any other comparison leaves the
						' item kept.
						Select Case condition.Comparison
							Case Comparison.Equals
								_IsMatch = Object.Equals(propValue, condition.ParameterValue)
								Exit Select
						End Select
					End If
					If Not _IsMatch Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	 End Class

End Namespace
