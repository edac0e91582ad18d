' Holds a typed list of MatrizModular records. Filter drops, in memory, each item whose property
' value is not equal to the value of any Equals condition in the list's where collection; other
' comparison kinds keep the item.
Option Strict Off
Option Explicit On
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.ComponentModel.DataAnnotations
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO

	
    <Serializable()> _
	Public Class MatrizModularCollection
        Inherits ActiveList(Of MatrizModular, MatrizModularCollection)
		Public Sub New()
		End Sub
		Public Function Filter() As MatrizModularCollection
			' Iterates from the end so that removing an item does not skip the next one.
			For i As Integer = Me.Count - 1 To 0 Step - 1
				Dim item As MatrizModular = Me(i)
				For Each w As Where In wheres
					Dim bln As Boolean = False
					' IgnoreCase lets a where column such as "pk_x" match a property named "Pk_x".
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case w.Comparison
							Case Comparison.Equals
								If Not Object.Equals(val, w.ParameterValue) Then
									bln = True
								End If
						End Select
					End If
					If bln Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
		
	End Class

End Namespace
