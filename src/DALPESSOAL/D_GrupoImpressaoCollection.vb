' Filters an in-memory collection of D_GrupoImpressao rows against the inherited wheres
' conditions, reading each named column by reflection and removing rows whose value fails. Only
' Equals comparisons are checked, so other comparison kinds never remove a row.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the D_GrupoImpressao class.
	''' </summary>
    <Serializable>
	Public Class D_GrupoImpressaoCollection
		Inherits ActiveList(Of D_GrupoImpressao, D_GrupoImpressaoCollection)
		Public Sub New()
		End Sub
		Public Function Filter() As D_GrupoImpressaoCollection
			' Walking backwards keeps the remaining indexes valid after Remove shrinks the list.
			For i As Integer = Me.Count - 1 To 0 Step - 1
				Dim item As D_GrupoImpressao = Me(i)
				For Each wh As SubSonic.Where In wheres
					Dim compare As Boolean = False
					' The lookup ignores case, so a column name "nome" matches a property Nome.
					Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim value As Object = pi.GetValue(item, Nothing)
						Select Case wh.Comparison
							Case SubSonic.Comparison.Equals
                                If Not Object.Equals(value, wh.ParameterValue) Then
                                    compare = True
                                End If
						End Select
					End If
					If compare Then
						Me.Remove(item)
						' One failing condition is enough to drop the row, so later conditions are
						' skipped.
						Exit For
					End If
				Next
			Next
			' The same instance is returned, already changed, so callers can chain calls.
			Return Me
		End Function
	End Class
End Namespace
