' Declares the typed list for Empresa records, which can trim itself in memory. Filter walks the
' list from the last index to the first so removals leave unvisited indexes in place. For each
' where held by the base list, it reads the public property whose name matches the where's column
' name, ignoring case. A record that fails an Equals condition is removed, conditions of other
' comparisons are ignored, and the same list is returned.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Linq.Expressions
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports System.Web


Namespace LorroTix.DALSASE
    '''<Summary>
    '''Strongly-typed collection for the Empresa class.
    '''</summary>
    <Serializable()> _
    Public Class EmpresaCollection
        Inherits ActiveList(Of Empresa, EmpresaCollection)
        Public Sub New()
        End Sub


        Public Function Filter() As EmpresaCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Empresa = Me(i)
                For Each wh As Where In wheres
                    Dim remove As Boolean = False
                    Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as
                                ' value, so an Integer and a Long holding the same number count as
                                ' different.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
End Namespace
