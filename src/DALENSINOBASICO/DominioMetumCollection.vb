' Removes from a loaded DominioMetum list, in place, each item that fails an equality condition
' among the list's where clauses, matching each clause to an item property by reflection. The same
' list is returned, so filtering can follow a load in one expression.
Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Collections.ObjectModel
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the DominioMetum class.
'''</summary>
<Serializable()> _
Partial Public Class DominioMetumCollection
    Inherits ActiveList(Of DominioMetum, DominioMetumCollection)

#Region "Custom filter method"

    Public Function Filter() As DominioMetumCollection
        ' Walks from the end so that Remove doesn't shift the indexes still to be visited. Once an
        ' item fails a clause, it is removed and its remaining clauses are skipped.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DominioMetum = Me(i)
            For Each column As Where In Me.wheres
                Dim filtered As Boolean = False
                ' Looks for a property named like the column, ignoring case.
                Dim pi As PropertyInfo = item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)

                    ' Only Equals clauses can exclude an item; other comparison kinds leave it in
                    ' the list.
                    Select Case column.Comparison
                        Case Comparison.Equals
                            If Not [Object].Equals(value, column.ParameterValue) Then
                                filtered = True
                            End If
                    End Select
                End If
                If filtered Then
                    Remove(item)
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

#End Region

End Class
End Namespace
