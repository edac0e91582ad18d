' Provides a typed list of ReuniaoEncarregadoEducacao records whose Filter method removes, in
' place, the items that fail the list's stored equality conditions.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALENSINOBASICO

    '''<summary>
    ''' Strongly-typed collection for the ReuniaoEncarregadoEducacao class.
    '''</summary>
    <Serializable()> _
    Public Class ReuniaoEncarregadoEducacaoCollection
        Inherits ActiveList(Of ReuniaoEncarregadoEducacao, ReuniaoEncarregadoEducacaoCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Checks each stored where-condition against the item's matching property via reflection,
        ''' and returns this same list with the failing items removed.
        ''' </summary>
        Public Function Filter() As ReuniaoEncarregadoEducacaoCollection
            ' Walking from the last index down means removing an item does not shift the positions
            ' still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ReuniaoEncarregadoEducacao = Me(i)
                For Each col As SubSonic.Where In Me.wheres

                    Dim comparison = False
                    Dim compareTo As Object = Nothing
                    ' The property is found by the condition's column name with case ignored, so
                    ' "descricao" matches a property named Descricao.
                    Dim propertyInfo As PropertyInfo = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If propertyInfo.CanRead Then
                        compareTo = propertyInfo.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; conditions with any other
                        ' comparison type never exclude it.
                        If col.Comparison = SubSonic.Comparison.Equals Then
                            If Not Object.Equals(compareTo, col.ParameterValue) Then
                                comparison = True
                            End If
                        End If
                    End If

                    If comparison Then
                        Me.Remove(item)
                        ' One failed condition is enough, so the remaining conditions for this
                        ' item are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
