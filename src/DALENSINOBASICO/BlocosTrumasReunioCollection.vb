' Holds a list of BlocosTrumasReunio records that can be pruned in memory against the collection's
' where conditions, matching each condition to a property by name through reflection.
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the BlocosTrumasReunio class.
	''' </summary>
	<Serializable()> _
	Public Class BlocosTrumasReunioCollection
		Inherits ActiveList(Of BlocosTrumasReunio, BlocosTrumasReunioCollection)
		Public Sub New()
		End Sub
		
		''' <summary>
		''' Walks backwards so Remove does not shift unvisited items; an item is dropped once any
		''' Equals condition fails, while other comparisons never remove anything.
		''' </summary>
		Public Function Filter() As BlocosTrumasReunioCollection
			For i4 As Integer = Me.Count - 1 To 0 Step -1
				Dim item As BlocosTrumasReunio = Me(i4)
				For Each wh As Where In wheres
					Dim found As Boolean = False
					Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName)
					If prop.CanRead Then
						Dim propValue As Object = prop.GetValue(item, Nothing)
						Dim val As Object = wh.ParameterValue
						Select Case wh.Comparison
							Case Comparison.Equals
								If (Not (Object.Equals(propValue, val))) Then
									found = True
								End If
						End Select
					End If
					If found Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
		
	End Class
	
End Namespace
