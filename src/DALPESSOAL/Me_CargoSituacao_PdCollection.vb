' Declares a list of Me_CargoSituacao_Pd records whose Filter removes, in place and working
' backwards, each record whose property value, found by case-insensitive reflection, differs from
' any Equals where condition, then returns the same list.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALPESSOAL

	<Serializable()> _
	Public Class Me_CargoSituacao_PdCollection
		Inherits ActiveList(Of Me_CargoSituacao_Pd, Me_CargoSituacao_PdCollection)
		Public Sub New()
		End Sub

		Public Function Filter() As Me_CargoSituacao_PdCollection
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As Me_CargoSituacao_Pd = Me(i)
				For Each wh As SubSonic.Where In wheres
					Dim compare As Boolean = False
					Dim val As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If val.CanRead Then
						Dim colValue As Object = val.GetValue(item, Nothing)
						Select Case wh.Comparison
							Case Comparison.Equals
								' Object.Equals needs matching types, so an Integer value never
								' equals a Long parameter; other comparison kinds never remove a
								' record.
								If Not Object.Equals(colValue, wh.ParameterValue) Then
									compare = True
								End If
							Case Else
						End Select
					End If
					If compare Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class
End Namespace
