' Gives a collection of FaltasApagada records an in-memory filter that trims the items already
' loaded. The filter keeps only items whose named property equals the value of each Equals
' criterion in the collection's criteria.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports LorroTix
Imports System.Linq

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the FaltasApagada class.
	''' </summary>
    <Serializable()> _
	Public Class FaltasApagadaCollection
        Inherits ActiveList(Of FaltasApagada, FaltasApagadaCollection)
		Public Sub New()
		End Sub
	
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>FaltasApagadaCollection</returns>
		Public Function Filter() As FaltasApagadaCollection
            ' Walks backwards so removals do not shift indexes still to be visited; the same
            ' collection is returned, filtered in place.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FaltasApagada = Me(i)
                For Each next_test As Where In wheres
                    Dim isMatch As Boolean = False
                    ' The criterion's column name is matched to a public instance property,
                    ' ignoring case.
                    Dim prop As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(next_test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Comparisons other than Equals never remove an item.
                        Select Case next_test.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, next_test.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If
                    If isMatch Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
		End Function
	
	End Class
End Namespace
