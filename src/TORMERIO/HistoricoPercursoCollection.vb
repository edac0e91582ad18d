' Declares the list type for HistoricoPercurso records, a SubSonic ActiveList whose Filter
' removes, in place, each loaded item that fails any Equals condition in wheres, using a
' case-insensitive property lookup.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports SubSonic
Imports System.Linq.Expressions
Imports System.Linq
Imports System.Xml.Serialization


Namespace LorroTix.TORMERIO
	''' <summary>
	''' Strongly-typed collection for the HistoricoPercurso class.
	''' </summary>
	<Serializable> _
	Public Class HistoricoPercursoCollection
		Inherits ActiveList(Of HistoricoPercurso, HistoricoPercursoCollection)
		Public Sub New()
		End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>HistoricoPercursoCollection</returns>
        Public Function Filter() As HistoricoPercursoCollection
            ' Runs backward, so each removal leaves the lower, unvisited indexes where they are.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As HistoricoPercurso = Me(i)
                For Each w As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' ColumnName must match a property name, ignoring case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; any other comparison keeps
                        ' it.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Object.Equals also compares types, so an Integer 3 and a Long 3
                                ' do not match and the item is removed.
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
