' Removes items from a loaded T_Codigos_Postai list in memory by matching each item's public
' property values against the list's Wheres criteria. The same instance is changed and returned,
' so no database query runs.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic


namespace LorroTix.DALVENC
	''' <summary>
	''' Strongly-typed collection for the T_Codigos_Postai class.
	''' </summary>
    <Serializable> _
	Public Class T_Codigos_PostaiCollection
	    Inherits ActiveList(Of T_Codigos_Postai, T_Codigos_PostaiCollection)
		
		Public Sub New()
		End Sub

        ''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>T_Codigos_PostaiCollection</returns>
        Public Function Filter() As T_Codigos_PostaiCollection
            ' The loop runs from the end so that removing item i does not shift the indexes still
            ' to be visited.
            For i As Integer = Me.Count - 1 To 0 Step - 1
                Dim item As T_Codigos_Postai = Me(i)

                ' Criteria are ANDed. Failing any one removes the item, and with no Wheres nothing
                ' is removed.
                For Each Where As Where In Wheres

                    Dim isMatch As Boolean = True
                    Dim pi As Reflection.PropertyInfo = item.[GetType]().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed types too, so a Short 5 never
                                ' equals an Integer 5.
                                If Not Object.Equals(val, Where.ParameterValue) Then
                                    isMatch = False
                                End If
                                Exit Select
                        End Select
                    End If
                    If isMatch = False Then
                        Me.Remove(item)
                        ' Once the item is gone, its remaining criteria are skipped.
                        Exit For
                    End If

                Next
            Next
            Return Me
        End Function
		
	End Class
End Namespace
