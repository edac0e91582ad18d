Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Linq
Imports System.Reflection


Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the DescritorMetaPeriodo class.
''' </summary>
<Serializable()> _
Public Class DescritorMetaPeriodoCollection
    Inherits ActiveList(Of DescritorMetaPeriodo, DescritorMetaPeriodoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>DescritorMetaPeriodoCollection</returns>
    Function Filter() As DescritorMetaPeriodoCollection
        ' Walks backwards so that removals do not shift items still to be visited. Clauses combine
        ' as an AND, and with none, nothing is removed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DescritorMetaPeriodo = Me(i)
            For Each whereClause As Where In wheres
                Dim shouldRemove As Boolean = False
                ' ColumnName must match a public property name, ignoring case.
                Dim pi As PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals is evaluated, so a clause with any other comparison keeps every
                    ' item.
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            ' Compares with the boxed value's Equals, so the parameter's type must
                            ' match the property's type.
                            If Not Object.Equals(val, whereClause.ParameterValue) Then
                                shouldRemove = True
                            End If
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

End Class

End Namespace
