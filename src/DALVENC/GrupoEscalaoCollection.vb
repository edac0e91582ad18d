' Defines a SubSonic list type for DALPESSOAL.GrupoEscalao records inside the DALVENC namespace.
' Its in-memory Filter walks the loaded items from the end, matches each Equals condition in
' wheres against the same-named public property found by reflection, ignoring case, and removes
' any item whose value differs.
#Region "Imports"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic

Imports SubSonic

Imports System.Web

#End Region

Namespace LorroTix.DALVENC
#Region "GrupoEscalaoCollection"
<Serializable()> _
    Public Class GrupoEscalaoCollection
        Inherits ActiveList(Of DALPESSOAL.GrupoEscalao, GrupoEscalaoCollection)

#Region "Constructs & clean up"
        Public Sub New()
        End Sub
#End Region

#Region "Public Only Methods"
        ''' <summary>
        ''' Returns the same list, now filtered. An item is dropped as soon as one Equals condition
        ''' fails, and other kinds of comparison never drop anything.
        ''' </summary>
        Public Function Filter() As GrupoEscalaoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DALPESSOAL.GrupoEscalao = Me(i)
                For Each where As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        Dim val As Object = p.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    shouldRemove = True
                                End If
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
#End Region
    End Class
#End Region
End Namespace
