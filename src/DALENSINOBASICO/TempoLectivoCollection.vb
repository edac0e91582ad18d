' Filters a TempoLectivo list in place against its where clauses, reading each clause's column as
' a public property found by case-insensitive name, and returns the same list.
Imports System.Collections.Generic
Imports System.Linq

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class TempoLectivoCollection
    Inherits SubSonic.ActiveList(Of TempoLectivo, TempoLectivoCollection)

    Public Function Filter() As TempoLectivoCollection
        ' Walks backwards so that removing an item does not shift the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim tempolectivo As TempoLectivo = Me(i)
            For Each whereClause As SubSonic.Where In wheres
                Dim isMatch As Boolean = False
                Dim pi As Reflection.PropertyInfo = tempolectivo.GetType().GetProperty(whereClause.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propValue As Object = pi.GetValue(tempolectivo, Nothing)
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Only Equals clauses are applied: a value that differs marks the item
                            ' for removal, so the items left are those that equal every Equals
                            ' value.
                            If Not Object.Equals(propValue, whereClause.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(tempolectivo)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
End Namespace
