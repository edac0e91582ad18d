' Filters the loaded list in place against its stored Where conditions. Any item whose property
' value differs from an Equals condition's value is removed, and the same list is returned so
' calls can be chained.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class PrevistasDadasIntercalareCollection
    Inherits ActiveList(Of PrevistasDadasIntercalare, PrevistasDadasIntercalareCollection)
    
    Public Function Filter() As PrevistasDadasIntercalareCollection
        ' Walks from the last index down, so removing the current item does not shift the items
        ' still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PrevistasDadasIntercalare = Me(i)
            For Each col As Where In wheres
                Dim remove As Boolean = False
                Dim t As Type = item.[GetType]()
                Dim info As System.Reflection.PropertyInfo = t.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
            
                If info.CanRead Then
                    Dim val As Object = info.GetValue(item, Nothing)
                
                    ' Only Equals is handled; any other comparison leaves remove False and keeps
                    ' the item.
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
            
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
