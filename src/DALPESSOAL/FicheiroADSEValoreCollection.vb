' Typed SubSonic list of FicheiroADSEValore records. Its Filter trims a list that is already
' loaded, in memory, removing any item whose property differs from an Equals condition in the
' inherited wheres, and returns the same list.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
#Region "collection class"
	<Serializable> _
	Public Class FicheiroADSEValoreCollection
		Inherits ActiveList(Of FicheiroADSEValore, FicheiroADSEValoreCollection)
		Public Sub New()
		
		End Sub
		Public Function Filter() As FicheiroADSEValoreCollection
			 ' The backward loop keeps the indexes of unvisited items stable as items are removed.
			 For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As FicheiroADSEValore = Me(i)
				For Each w As Where In wheres
					Dim isMatch As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim compare As Object = pi.GetValue(item, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								' Removal happens on a mismatch, so an item stays only if every
								' Equals condition holds; properties are matched by name ignoring
								' case, and other comparison kinds never remove an item.
								If Not Object.Equals(compare, w.ParameterValue) Then
									isMatch = True
								End If
						End Select
					End If
					If (isMatch = True) Then
					   Me.Remove(item)
					   Exit For
					End If
			   Next
	   Next
			Return Me
		End Function
	
	End Class
#End Region

End Namespace
