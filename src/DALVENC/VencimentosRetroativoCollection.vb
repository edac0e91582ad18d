' Holds VencimentosRetroativo records and narrows them in memory: Filter drops each loaded item
' whose property, matched by name to a where clause's column, differs from that clause's value,
' and it changes this collection in place.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports LorroTix
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Web
Imports System.Reflection

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the VencimentosRetroativo class.
''' </summary>
<Serializable()> _
Public Class VencimentosRetroativoCollection
    Inherits ActiveList(Of VencimentosRetroativo, VencimentosRetroativoCollection)
    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>VencimentosRetroativoCollection</returns>
    Public Function Filter() As VencimentosRetroativoCollection
        ' Walks from the last index down so removals never shift items still to be visited. Only
        ' Equals clauses can remove an item, and the first failing clause removes it and skips the
        ' remaining clauses.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosRetroativo = Me(i)
            For Each where As Where In Me.wheres
                Dim bRemove As Boolean = False
                ' Matching ignores case, so a clause column spelled in any case finds the same
                ' public property.
                Dim pInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pInfo.CanRead Then
                    Dim val As Object = pInfo.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, where.ParameterValue) Then
                                bRemove = True
                            End If
                    End Select
                End If
                If bRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
