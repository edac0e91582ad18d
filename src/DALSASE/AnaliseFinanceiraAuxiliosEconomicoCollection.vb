' Holds a typed list of AnaliseFinanceiraAuxiliosEconomico records and narrows it in memory using
' the clauses in the inherited wheres. Filter finds each clause's column by reflection, matching
' public property names case-insensitively. It removes items that fail an Equals comparison, and
' leaves items alone for any other comparison kind.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection


Namespace LorroTix.DALSASE

''' <summary>
''' Strongly-typed collection for the AnaliseFinanceiraAuxiliosEconomico class.
''' </summary>
<Serializable()> _
Public Class AnaliseFinanceiraAuxiliosEconomicoCollection
    Inherits ActiveList(Of AnaliseFinanceiraAuxiliosEconomico, AnaliseFinanceiraAuxiliosEconomicoCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As AnaliseFinanceiraAuxiliosEconomicoCollection
        ' Walking down from the last index means a removal never shifts items still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As AnaliseFinanceiraAuxiliosEconomico = Me(i)
            For Each whereClause As Where In wheres
                Dim removeItem As Boolean = False
            
                Dim pi As PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case whereClause.Comparison
                    Case Comparison.Equals
                        If Object.Equals(val, whereClause.ParameterValue) = false
                            removeItem = true
                        End If
                        Case Else
                    End Select
                End If
                    If removeItem
                        Me.Remove(item)
                        ' Once the item is removed, no further clauses are checked for it.
                        Exit For
                    End If
        Next
        Next
        ' Returns the same list, now filtered in place.
        Return Me
    End Function

End Class

End Namespace
