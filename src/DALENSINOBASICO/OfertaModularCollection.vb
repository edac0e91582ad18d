' Holds a list of OfertaModular records and can prune it in place against the where conditions the
' list has collected. Filter matches each condition's column name to a public instance property by
' reflection, ignoring case, and removes items whose value is not equal. It returns the same
' collection object, so calls can be chained.
Option Strict Off
Option Explicit On
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Collections.Generic

Namespace LorroTix.DALENSINOBASICO
	<Serializable()>
	Public Class OfertaModularCollection
		Inherits ActiveList(Of OfertaModular, OfertaModularCollection)
		Public Sub New()
		End Sub

        Public Function Filter() As OfertaModularCollection
            ' Walks backwards so that removing item i does not shift items still to be visited.
            ' Once an item is removed, Exit For leaves the condition loop, so no item is removed
            ' twice.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As OfertaModular = Me(i)
                For Each Where As Where In wheres
                    Dim shouldRemove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(item, Nothing)
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(value, Where.ParameterValue) Then
                                    shouldRemove = True
                                End If
                            ' Comparisons other than Equals never remove an item.
                            Case Else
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
