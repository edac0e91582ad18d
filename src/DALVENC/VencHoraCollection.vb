' Prunes an in-memory list of VencHora records against the where clauses set on it. Filter walks
' items from last to first, reads each clause's column through a case-insensitive property lookup,
' and removes items that fail an Equals clause.
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
	''' <summary>
	''' Collection class.
	''' </summary>
<Serializable()> _
Public Class VencHoraCollection
    Inherits ActiveList(Of VencHora, VencHoraCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>VencHoraCollection</returns>
    Public Function Filter() As VencHoraCollection
        ' Walking backwards keeps unvisited indexes valid when Remove shifts later items down.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencHora = Me(i)
            For Each whereClause As Where In Me.wheres
                Dim removeItem As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals can remove an item; other comparisons keep it.
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals treats two Nothing values as equal.
                            If Not Object.Equals(value, whereClause.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' Stops at the first failed clause, so each item is removed at most once.
                    Exit For
                End If
            Next
        Next
        ' Returns this same, now reduced, instance.
        Return Me
    End Function

End Class
End Namespace
