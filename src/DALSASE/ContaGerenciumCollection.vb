' Strongly typed list of ContaGerencium records built on SubSonic's ActiveList. Filter prunes the
' loaded items in memory against the where conditions the list holds, using reflection to read
' each item's property by column name.
Option Explicit On 
Option Strict On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the ContaGerencium class.
	''' </summary>
    <Serializable()> _
	Public Class ContaGerenciumCollection
        Inherits ActiveList(Of ContaGerencium, ContaGerenciumCollection)
		Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters (removes) items from the collection based on the specifiec filters
        ''' in wheres.Add(string ColumnName, object OBJECT) or wheres.Add(string ColumnName, SubSonic.Comparison Comparison, object OBJECT)
        ''' </summary>
        ''' <returns></returns>
        Public Function Filter() As ContaGerenciumCollection
            ' Walks from the end toward the start, so removing an item never shifts one that has
            ' not been visited yet.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ContaGerencium = Me(i)
                For Each w As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    ' The lookup ignores case, so a where's column name matches a property that
                    ' differs only in case.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item, and every other comparison is
                        ' passed over, leaving the item in place.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    remove = True
                                End If
                                Exit Select
                            Case Else
                        End Select
                    End If
                    If remove Then
                        ' The first failing condition removes the item, and Exit For stops
                        ' checking further conditions on an item that is already gone.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

	End Class
End Namespace
