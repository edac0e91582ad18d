' Holds VencimentosParentalidadeDia records and trims them in memory against the list's where
' clauses. Filter reads the property named by each clause through reflection and drops any item
' whose value differs from the clause value.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALPESSOAL
'''<summary>
''' Strongly-typed collection for the VencimentosParentalidadeDia class.
'''</summary>
<Serializable()> _
Public Class VencimentosParentalidadeDiaCollection
    Inherits SubSonic.ActiveList(Of VencimentosParentalidadeDia, VencimentosParentalidadeDiaCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As VencimentosParentalidadeDiaCollection
        ' Walks backwards so removing an item leaves the indexes still to visit unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosParentalidadeDia = Me(i)
            For Each wh As SubSonic.Where In Me.wheres
                Dim compared As Boolean = False
                ' The property name is matched ignoring case.
                Dim setting As System.Reflection.PropertyInfo = (item.[GetType]().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase))
                If setting.CanRead Then
                    Dim val As Object = setting.GetValue(item, Nothing)
                    ' Only Equals clauses are tested; any other comparison leaves compared False,
                    ' so it never removes an item.
                    Select Case wh.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                compared = True
                            End If
                    End Select
                End If
                If compared Then
                    Me.Remove(item)
                    ' One failing clause is enough, so the remaining clauses are skipped for a
                    ' removed item.
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance, now trimmed in place.
        Return Me
    End Function


End Class


End Namespace
