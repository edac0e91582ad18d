' Lets a loaded list of PessoalPenhoraDescontadoManual records be narrowed in memory by its Equals
' conditions, without another query.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Controller class for PessoalPenhoraDescontadoManual
	''' </summary>
	<System.Serializable()> _
	Public Class PessoalPenhoraDescontadoManualCollection
        Inherits ActiveList(Of PessoalPenhoraDescontadoManual, PessoalPenhoraDescontadoManualCollection)

        ''' <summary>
        ''' Walks the loaded records from the end so that removals skip none. It drops each record
        ''' whose property, found by ColumnName ignoring case, differs from an Equals condition's
        ''' value; other comparisons are ignored, and the same list is returned.
        ''' </summary>
        Public Function Filter() As PessoalPenhoraDescontadoManualCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalPenhoraDescontadoManual = Me(i)

                For Each there As Where In wheres
                    Dim shouldRemove As Boolean = False
                    Dim p As System.Reflection.PropertyInfo
                    p = item.[GetType]().GetProperty(there.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If p.CanRead Then
                        Dim val As Object = p.GetValue(item, Nothing)
                        Select Case there.Comparison
                            Case Comparison.Equals
                                ' Object.Equals also compares boxed types, so an Integer 5 does
                                ' not match a Long 5.
                                If Not Object.Equals(val, there.ParameterValue) Then
                                    shouldRemove = True
                                End If
                                Exit Select
                            Case Else
                                Exit Select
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
