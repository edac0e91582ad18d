' Holds a list of VencimentosAbonoGenerico records and filters it in memory against the list's
' where conditions. Each record's property is looked up by the where's column name, and the record
' is removed when an Equals condition fails. Comparison types other than Equals never cause a
' record to be removed.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class VencimentosAbonoGenericoCollection
    Inherits ActiveList(Of VencimentosAbonoGenerico, VencimentosAbonoGenericoCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As VencimentosAbonoGenericoCollection
        ' Walks the list from the end so that removing the current record does not shift the
        ' indexes still to be visited. After the first failing condition, Exit For stops checking
        ' that record.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim rec As VencimentosAbonoGenerico = Me(i)
            Dim shouldDelete As Boolean = False
            For Each where As Where In Me.wheres
                Dim pi As Reflection.PropertyInfo = rec.[GetType]().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim colValue As Object = pi.GetValue(rec, Nothing)
                    Dim val As Object = where.ParameterValue
                    Select Case where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(colValue, val) Then
                                shouldDelete = True
                            End If
                    End Select
                End If
                If shouldDelete Then
                    Me.Remove(rec)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
