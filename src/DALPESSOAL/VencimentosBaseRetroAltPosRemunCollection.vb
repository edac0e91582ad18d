' Filters an already loaded SubSonic list of VencimentosBaseRetroAltPosRemun items in memory,
' removing each item whose property named by a where clause is not equal to that clause's value.
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Controller class for VencimentosBaseRetroAltPosRemun
''' </summary>
<Serializable> _
Public Class VencimentosBaseRetroAltPosRemunCollection
    Inherits ActiveList(Of VencimentosBaseRetroAltPosRemun, VencimentosBaseRetroAltPosRemunCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>VencimentosBaseRetroAltPosRemunCollection</returns>
    Public Function Filter() As VencimentosBaseRetroAltPosRemunCollection
        ' Walking backward means a removal never shifts the items still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosBaseRetroAltPosRemun = Me(i)
            For Each whereClause As Where In Me.wheres
                Dim remove As Boolean = False
                ' The case-insensitive lookup lets a clause on "id" match a property named "Id".
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If pi.CanRead Then
                    Dim propertyValue As [Object] = pi.GetValue(item, Nothing)
                    ' Only Equals clauses can remove an item; clauses with other comparisons are
                    ' ignored.
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not [Object].Equals(propertyValue, whereClause.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Leaves the clause loop at once, since the item is already gone.
                    Exit For
                End If
            Next
        Next
        ' Returns this same, now shortened, instance rather than a new list.
        Return Me
    End Function

End Class
End Namespace
