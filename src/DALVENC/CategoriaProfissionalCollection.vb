' Holds a list of CategoriaProfissional records loaded through the ActiveList base and narrows it
' in memory. Filter removes each record whose property, named by a where clause, differs from that
' clause's Equals value, then returns the same list.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the CategoriaProfissional class.
''' </summary>
<Serializable()> _
Public Class CategoriaProfissionalCollection
    Inherits ActiveList(Of CategoriaProfissional, CategoriaProfissionalCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Runs backward so that removals leave the unvisited indices unchanged. Each clause's column
    ''' name is matched to a public property, ignoring case, and only Equals clauses can remove a
    ''' record.
    ''' </summary>
    Public Overloads Function Filter() As CategoriaProfissionalCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim CategoriaProfissional As CategoriaProfissional = Me(i)
            For Each Wh As Where In wheres
                Dim found As Boolean = False
                Dim colValue As PropertyInfo = CategoriaProfissional.GetType().GetProperty(Wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If colValue.CanRead Then
                    Dim value As Object = colValue.GetValue(CategoriaProfissional, Nothing)
                    Select Case Wh.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, Wh.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    Me.Remove(CategoriaProfissional)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
