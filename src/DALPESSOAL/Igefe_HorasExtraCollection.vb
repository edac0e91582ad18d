' Holds the list class for Igefe_HorasExtra records. Its Filter method prunes the loaded items in
' place, dropping any whose property differs from an Equals condition in wheres.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlServerProvider
Imports SubSonic.Utilities
Imports SubSonic.Query
Imports System.Web

Namespace LorroTix.DALPESSOAL


    <Serializable()> _
    Public Class Igefe_HorasExtraCollection
        Inherits ActiveList(Of Igefe_HorasExtra, Igefe_HorasExtraCollection)

        ''' <summary>
        ''' Returns this same pruned list. Conditions other than Equals keep every item, and a
        ''' ColumnName naming no property makes the CanRead check throw.
        ''' </summary>
        Public Function Filter() As Igefe_HorasExtraCollection
            ' Iterating from the end keeps removals from shifting indexes not yet visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Igefe_HorasExtra = Me(i)
                For Each wt As Where In Me.wheres
                    Dim itemValue As Boolean = False
                    ' ColumnName must equal a property name, ignoring case.
                    Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If propertyInfo.CanRead Then
                        Dim val As Object = propertyInfo.GetValue(item, Nothing)
                        Select Case wt.Comparison
                            Case Comparison.Equals
                                ' The boxed types must match, so a Long 5 never equals an Integer
                                ' 5 and that item is removed.
                                If Not Object.Equals(val, wt.ParameterValue) Then
                                    itemValue = True
                                End If
                        End Select
                    End If
                    If itemValue Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
