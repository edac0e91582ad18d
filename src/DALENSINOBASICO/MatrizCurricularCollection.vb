' Defines a SubSonic list of MatrizCurricular records. Its Filter removes in place, walking from
' the end backwards, each item whose property differs from the value of an Equals condition, and
' returns the same list.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.DataService

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Class MatrizCurricularCollection
        Inherits ActiveList(Of MatrizCurricular, MatrizCurricularCollection)
        Public Sub New()
        End Sub

		Function Filter() as MatrizCurricularCollection  	
			For i as Integer = Me.Count - 1 To 0 Step - 1
				Dim item as MatrizCurricular = Me(i)
				For Each column as Where in wheres

	Dim shouldRemove as Boolean = false
	' The property lookup ignores case, so column names match property names regardless of
	' capitalization.
	Dim p as PropertyInfo = item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

	If p.CanRead

		Dim myValue as Object = p.GetValue(item,Nothing)
		Select Case column.Comparison
		
			Case Comparison.Equals
				If Not Object.Equals(myValue, column.ParameterValue) Then shouldRemove = True 
			Case Else
		End Select
	
	End If
	
					If shouldRemove Then 
						Me.Remove(item)
						Exit For 
					End If

				Next
			Next
		Return me
		End Function
		
    End Class
End Namespace
