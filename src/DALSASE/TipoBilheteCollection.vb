' A SubSonic list of TipoBilhete records that trims itself in memory against the inherited wheres
' clauses, reading each clause's column as a property through reflection.
Option Strict On
Option Explicit On
Imports System
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities
Imports LorroTix.DALSASE


Namespace LorroTix.DALSASE
	<Serializable()> _
	Public Class TipoBilheteCollection
        Inherits ActiveList(Of TipoBilhete, TipoBilheteCollection)
	    
		Public Sub New()
		End Sub	
	   
		Public Function Filter() As TipoBilheteCollection
			' Walking backward keeps the indexes still to visit valid after an item is removed.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TipoBilhete = Me(i)
				For Each w As SubSonic.Where In wheres
					Dim isRemovable As Boolean = False
					Dim compareTo As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If compareTo.CanRead Then
						Dim val As Object = compareTo.GetValue(item, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								' Only Equals clauses can mark an item; other comparison kinds
								' leave it in place.
								If Not Object.Equals(val, w.ParameterValue) Then
									isRemovable = True
								End If
						End Select
					End If
					If isRemovable Then
						Me.Remove(item)
						' The item is already gone, so its remaining clauses are skipped.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
		
	End Class
End Namespace
