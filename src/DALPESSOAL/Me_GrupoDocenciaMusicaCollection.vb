' Holds Me_GrupoDocenciaMusica records as a strongly typed SubSonic list. Filter trims the list in
' memory against its where conditions and returns the same list.
Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Web.Security

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the Me_GrupoDocenciaMusica class.
''' </summary>
<Serializable>
Public Class Me_GrupoDocenciaMusicaCollection
    Inherits ActiveList(Of Me_GrupoDocenciaMusica, Me_GrupoDocenciaMusicaCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Walks backwards and removes each item whose property, matched to the where's column name
    ''' ignoring case, is not Object.Equals to the condition value; only Equals conditions remove
    ''' items, and a column name with no matching property makes the CanRead check throw.
    ''' </summary>
    Public Function Filter() As Me_GrupoDocenciaMusicaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_GrupoDocenciaMusica = Me(i)
            For Each w As Where In wheres
                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim c As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(c, w.ParameterValue) Then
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
