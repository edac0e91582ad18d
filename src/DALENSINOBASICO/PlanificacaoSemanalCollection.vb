' Holds PlanificacaoSemanal records and prunes itself in place, dropping each item whose named
' property differs from an Equals condition in the wheres list.
Option Strict On
Option Explicit On


Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
	''' Strongly-typed collection for the PlanificacaoSemanal class.
	''' </summary>
    <Serializable()>
Partial Public Class PlanificacaoSemanalCollection
    Inherits ActiveList(Of PlanificacaoSemanal, PlanificacaoSemanalCollection)

	Public Sub New()
	End Sub

	Public Function Filter() As PlanificacaoSemanalCollection
		' Walks backwards so each removal never shifts indexes still to visit.
		For i As Integer = Me.Count - 1 To 0 Step - 1
			Dim item As PlanificacaoSemanal = Me(i)
			For Each whereTest As Where In wheres
				Dim foundMatch As Boolean = False
				Dim val = item.GetType().GetProperty(whereTest.ColumnName)

				If val.CanRead Then
					Dim testVal = val.GetValue(item, Nothing)
					Dim comp = whereTest.Comparison
					
					' Other comparisons never mark a mismatch, so they keep the item.
					Select Case comp
						Case Comparison.Equals
							If Not Object.Equals(testVal, whereTest.ParameterValue) Then
								foundMatch = True
							End If
					End Select
				End If

				If (foundMatch) Then
					Me.Remove(item)
					Exit For
				End If
			Next
		Next
		' Returns this same trimmed instance.
		Return Me
	End Function
End Class

End Namespace
