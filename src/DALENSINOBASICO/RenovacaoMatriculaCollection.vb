' Holds RenovacaoMatricula records as a SubSonic ActiveList and filters them in memory against the
' list's where clauses, removing any item that fails an equality test.
Imports System
Imports SubSonic
Imports SubSonic.Query
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Linq
Imports System.Linq.Expressions


Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class RenovacaoMatriculaCollection
    Inherits ActiveList(Of RenovacaoMatricula, RenovacaoMatriculaCollection) 
    
    Public Sub New()
    End Sub
	
    ''' <summary>
    ''' Walks from the last index down, so removing an item never shifts one not yet visited. Each
    ''' property is found by the where clause's column name, ignoring case. An item is removed at
    ''' the first Equals clause its value fails; other comparison kinds never remove anything.
    ''' Returns the same list, now reduced.
    ''' </summary>
    Public Function Filter() As RenovacaoMatriculaCollection
        Dim i As Integer = Me.Count - 1
        Do While i >= 0
            Dim item As RenovacaoMatricula = Me(i)
            For Each whereItem As Where In wheres
                Dim bRemove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, whereItem.ParameterValue)Then
                                bRemove = True
                            End If
                            Exit Select
                    End Select
                End If
                If bRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
            i -= 1
        Loop

        Return Me
    End Function
End Class
End Namespace
