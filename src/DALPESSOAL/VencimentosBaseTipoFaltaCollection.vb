' Defines a serializable list of VencimentosBaseTipoFalta records on SubSonic's ActiveList and
' adds an in-memory filter. Filter checks each item against the list's stored where conditions,
' reading each condition's column through reflection, and removes the item at its first failed
' condition.
Option Strict Off
Option Explicit On
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Data.Common
Imports System.Collections.Generic
Imports System.Reflection

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' A strongly-typed collection of VencimentosBaseTipoFalta instances.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosBaseTipoFaltaCollection
        Inherits ActiveList(Of VencimentosBaseTipoFalta, VencimentosBaseTipoFaltaCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>VencimentosBaseTipoFaltaCollection</returns>
        Function Filter() As VencimentosBaseTipoFaltaCollection
            ' Walks from the end so removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencimentosBaseTipoFalta = Me(i)
                For Each Where As Where In wheres
                    Dim exclude As Boolean = False
                    ' The column name is matched to a public instance property without regard to
                    ' case.
                    Dim prop As PropertyInfo = item.GetType().GetProperty(Where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim _val As Object = prop.GetValue(item, Nothing)
                        ' Only Equals comparisons can exclude an item; any other comparison leaves
                        ' it in.
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(_val, Where.ParameterValue) Then
                                    exclude = True
                                End If
                        End Select
                    End If
                    If exclude Then
                        ' Exit For skips the remaining conditions once the item is gone.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns this same instance, changed in place.
            Return Me
        End Function

    End Class
End Namespace
