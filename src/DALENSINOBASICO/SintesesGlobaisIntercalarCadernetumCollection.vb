' Holds a list of SintesesGlobaisIntercalarCadernetum records through SubSonic's ActiveList.
' Filter narrows the loaded list in memory using the where conditions that the base list holds. It
' reads each condition's column by matching a public property name through reflection.
Imports System.Reflection

Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the SintesesGlobaisIntercalarCadernetum class.
	''' </summary>
	<Serializable()> _
	Public Class SintesesGlobaisIntercalarCadernetumCollection
		Inherits ActiveList(Of SintesesGlobaisIntercalarCadernetum, SintesesGlobaisIntercalarCadernetumCollection)
		Public Sub New()
			MyBase.New()
		End Sub

		''' <summary>
		''' Filters the list in place and returns the same instance. It walks backward so that
		''' removals do not shift items not yet visited. Only Equals conditions can remove an item,
		''' and the first condition that fails removes it.
		''' </summary>
		Public Function Filter() As SintesesGlobaisIntercalarCadernetumCollection
			Dim lastIndex As Integer = Me.Count - 1
			Dim index As Integer
			Dim item As SintesesGlobaisIntercalarCadernetum
			For index = lastIndex To 0 Step -1
				item = Me(index)
				For Each w As Where In wheres
					Dim shouldRemove As Boolean = False
					Dim pi As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case w.Comparison
							Case Comparison.Equals
								If Not Object.Equals(val, w.ParameterValue) Then
									shouldRemove = True
								End If
						End Select
					End If
					If shouldRemove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class
End Namespace
