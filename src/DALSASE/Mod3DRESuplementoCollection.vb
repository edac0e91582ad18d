' Holds Mod3DRESuplemento records as a serializable SubSonic ActiveList, whose Filter method
' prunes items in memory by reading each stored Where column through reflection.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable> _
Public Class Mod3DRESuplementoCollection
    Inherits ActiveList(Of Mod3DRESuplemento, Mod3DRESuplementoCollection)
    Public Sub New()
    End Sub
	
	''' <summary>
    '''Filters an existing collection based on the set criteria. This is an in-memory filter
    '''</summary>
    Public Function Filter() As Mod3DRESuplementoCollection
        ' Walks backwards so removing an item does not shift indices still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Mod3DRESuplemento = Me(i)
            For Each condition As Where In wheres
                Dim shouldRemove As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim compareTo As Object = prop.GetValue(item, Nothing)
                    ' Only Equals comparisons can mark an item for removal; any other comparison
                    ' keeps it.
                    Select Case condition.Comparison

                    Case SubSonic.Comparison.Equals
                        If Not Object.Equals(compareTo, condition.ParameterValue) Then
                            shouldRemove = True
                        End If

                    End Select
                End If
                ' One failing condition removes the item and skips its remaining conditions.
                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns this same, now smaller, list rather than a new collection.
        Return Me
    End Function

End Class
End Namespace
