' Gives EstadoManual records a list type whose Filter method removes every loaded item that fails
' an Equals condition in the list's where conditions, matching each condition to a property by
' name, ignoring case.
#Region " Namespaces "

Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports System.Linq
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

#End Region

Namespace LorroTix.DALSASE
#Region " Active List Helper Class  "
	<Serializable()>
Public Class EstadoManualCollection
    Inherits ActiveList(Of EstadoManual, EstadoManualCollection)

	Public Sub New()
	End Sub

	''' <summary>
	''' Filters an existing collection based on the set criteria. This is an in-memory filter
	''' </summary>
	''' <returns>EstadoManualCollection</returns>
    Public Function Filter() As EstadoManualCollection
        ' Walking backwards keeps indices valid while items are removed. An item is dropped at its
        ' first failing condition.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As EstadoManual = Me(i)
			For Each condition As Where In Me.wheres
                Dim isMismatch As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    Select Case condition.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Only Equals conditions can remove an item, and both the value and
                            ' its boxed type must match. An Integer 3 is not equal to a Long 3.
                            If Not Object.Equals(value, condition.ParameterValue) Then
                                isMismatch = True
                            End If

                    End Select
                End If
                If isMismatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' The list is pruned in place and returned for chaining.
        Return Me
    End Function


End Class
#End Region


End Namespace
