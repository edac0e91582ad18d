' A SubSonic list of FicheiroSegurosValoresLOG records whose Filter method removes, in place, each
' item that fails an Equals condition in the list's wheres, matching properties by name regardless
' of case, and returns the same list.
Imports SubSonic

Namespace LorroTix.DALVENC
<Serializable()> _
Public Class FicheiroSegurosValoresLOGCollection
        Inherits ActiveList(Of FicheiroSegurosValoresLOG, FicheiroSegurosValoresLOGCollection)
	Public Sub New()
	End Sub
	
	    Public Function Filter() As FicheiroSegurosValoresLOGCollection
        ' Walks backwards so removing an item doesn't shift the indices still to visit.
        For index As Integer = Me.Count - 1 To 0 Step -1
            Dim item As FicheiroSegurosValoresLOG = Me(index)
            For Each column As Where In wheres

                Dim remove As Boolean = False
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(column.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals comparisons can mark an item for removal; other comparisons
                    ' leave it in the list.
                    Select Case column.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, column.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Stops checking further conditions once the item has been removed.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
	
	End Class
End Namespace
