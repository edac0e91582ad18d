' Declares EmailApagadoCollection, the list of EmailApagado records on SubSonic's ActiveList. Its
' Filter prunes already loaded items in memory against the list's Equals conditions and returns
' the same list.
Option Strict On
Option Explicit On

Imports System
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports SubSonic

Namespace LorroTix.TORMERIO
	'''<summary>
	''' Strongly-typed collection for the EmailApagado class.
	'''</summary>
	<Serializable()> _
	Public Class EmailApagadoCollection
		Inherits ActiveList(Of EmailApagado, EmailApagadoCollection)
		''' <summary>
		''' Walks backward so that removals only shift items already visited. It reads each
		''' condition's property ignoring case and removes an item at its first mismatching Equals
		''' test; other comparisons keep the item, and Object.Equals also compares boxed types.
		''' </summary>
		Public Function Filter() As EmailApagadoCollection
            Dim i As Integer = Me.Count - 1
            Do While i >= 0
                Dim o As EmailApagado = Me(i)
                For Each wh As SubSonic.Where In Me.wheres
                    Dim shouldDelete As Boolean = False

                    Dim pi As Reflection.PropertyInfo = o.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim colvalue As Object = pi.GetValue(o, Nothing)
                        Select Case wh.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(colvalue, wh.ParameterValue) Then
                                    shouldDelete = True
                                End If
                        End Select
                    End If
                    If shouldDelete Then
                        Me.Remove(o)
                        Exit For
                    End If
                Next
                i -= 1
            Loop
            Return Me
		End Function

	End Class

End Namespace
