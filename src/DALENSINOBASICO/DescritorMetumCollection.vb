' Holds a list of DescritorMetum records and can drop, in place, those that fail its equality
' conditions.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class DescritorMetumCollection
    Inherits ActiveList(Of DescritorMetum, DescritorMetumCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Loops from the last item down so that each removal leaves the indexes still to visit
    ''' unchanged. An item is removed at its first failed condition, and Me is returned.
    ''' </summary>
    Public Function Filter() As DescritorMetumCollection
        For index As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DescritorMetum = Me(index)
            For Each wher As Where In wheres
                Dim remove As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(wher.ColumnName)
                If prop.CanRead Then
                    Dim itemValue As Object = prop.GetValue(item, Nothing)
                    ' Only Equals conditions are compared. Any other comparison keeps the item.
                    Select Case wher.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(itemValue, wher.ParameterValue) Then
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
