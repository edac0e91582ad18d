' Holds a list of DescritorMetaMe records and filters it in place against the base list's where
' conditions. Filter drops each item whose public property, matched case-insensitively by column
' name, is not equal to the condition value. It returns the same trimmed instance.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Web.Security


Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the DescritorMetaMe class.
	''' </summary>
	<Serializable()> _
	Public Class DescritorMetaMeCollection
		Inherits ActiveList(Of DescritorMetaMe, DescritorMetaMeCollection)
		Public Sub New()
		End Sub

        ''' <summary>
        ''' Only Equals conditions remove items; other comparison kinds are ignored. Values are
        ''' compared with Object.Equals, so the boxed types must match: an Integer 5 property does
        ''' not equal a Long 5 parameter.
        ''' </summary>
        Public Function Filter() As DescritorMetaMeCollection
            ' Walking from the last index down keeps removals from shifting items that are still
            ' to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DescritorMetaMe = Me(i)
                For Each col As SubSonic.Where In wheres
                    If (item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).CanRead) Then
                        Dim val = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).GetValue(item, Nothing)
                        Select Case col.Comparison
                            Case Comparison.Equals
                                Dim remove As Boolean = False
                                Dim test As Boolean = Object.Equals(val, col.ParameterValue)

                                If (Not test) Then
                                    remove = True
                                End If
                                If (remove) Then
                                    Me.Remove(item)
                                    ' One failed condition is enough, so the remaining conditions
                                    ' are skipped for the removed item.
                                    Exit For
                                End If
                        End Select
                    End If
                Next
            Next
            Return Me
        End Function
	End Class
End Namespace
