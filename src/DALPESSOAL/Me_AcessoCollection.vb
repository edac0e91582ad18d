' Holds a typed list of Me_Acesso rows. Its Filter method prunes the loaded list in memory against
' the collection's where conditions, using reflection to read the property named by each condition
' and dropping rows whose value differs.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the Me_Acesso class.
	''' </summary>
    <Serializable> _
	Public Class Me_AcessoCollection
		Inherits ActiveList(Of Me_Acesso, Me_AcessoCollection)
		Public Sub New()
		End Sub
		
		Public Function Filter() As Me_AcessoCollection
			' Walks from the end so that removing an item does not shift the items not yet
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step - 1
				Dim item As Me_Acesso = Me(i)
				For Each column As SubSonic.Where In Me.wheres
					Dim compare As Boolean = False
					' The condition's column name must match a public property name, ignoring
					' case.
					Dim propInfo As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If propInfo.CanRead Then
						Dim val As Object = propInfo.GetValue(item, Nothing)
						' Only Equals conditions can drop an item; any other comparison is
						' ignored, so the row is kept.
						Select Case column.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(val, column.ParameterValue) Then
									compare = True
								End If
								Exit Select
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
