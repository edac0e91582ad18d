' Defines a typed list of TipoTransporte records. Its Filter method removes, in place, every item
' that fails one of the list's Equals conditions, then returns the same list.
Option Explicit On 
Option Strict On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.DALSASE
	''' <summary>
    ''' Strongly-typed collection for the TipoTransporte class.
    ''' </summary>
    <Serializable()> _
    Public Class TipoTransporteCollection
        Inherits ActiveList(Of TipoTransporte, TipoTransporteCollection)
        Public Sub New()
        End Sub

		Public Function Filter() as TipoTransporteCollection
		' The loop walks from the end so that removing item i leaves the unvisited lower indices
		' unchanged.
		for i as Integer = Me.Count - 1 To 0 Step -1
			Dim item As TipoTransporte =Me(i)
				For Each Where As Where In Me.wheres
					Dim remove As Boolean = false
					Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					
					If p.CanRead Then
						Dim value As Object = p.GetValue(item, Nothing)
						' Only Comparison.Equals can remove an item; a condition with any other
						' comparison keeps it.
						Select Case Where.Comparison
							Case Comparison.Equals
								If Not Object.Equals(value, Where.ParameterValue) Then
   						           	remove = true
								End If
						End Select
					End If
					' One failed condition is enough: the item is removed and its remaining
					' conditions are skipped.
					if remove Then
						Me.Remove(item)
						Exit For
					End If
   				Next
		Next
		Return Me
	End Function
        
    End Class

End Namespace
