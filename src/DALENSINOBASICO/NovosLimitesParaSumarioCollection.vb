' Holds a list of NovosLimitesParaSumario records and can prune it in memory against the list's
' where conditions.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the NovosLimitesParaSumario class.
''' </summary>
<Serializable()> _
Public Class NovosLimitesParaSumarioCollection
    Inherits ActiveList(Of NovosLimitesParaSumario, NovosLimitesParaSumarioCollection)
    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Walks backward so that removing an item does not shift the indices still to be visited. An
    ''' item is dropped as soon as one Equals condition fails, and conditions with any other
    ''' comparison never remove anything. The same collection is returned after filtering.
    ''' </summary>
    Public Function Filter() As NovosLimitesParaSumarioCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As NovosLimitesParaSumario = Me(i)

            For Each whereItem As Where In Me.wheres
                Dim shouldRemove = False
                ' Finds the property among public instance properties by the condition's column
                ' name, ignoring case.
                Dim propInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If propInfo.CanRead Then

                    Dim val = propInfo.GetValue(item, Nothing)

                    Select Case whereItem.Comparison
                        Case SubSonic.Comparison.Equals
                            If Object.Equals(val, whereItem.ParameterValue) = False Then
                                shouldRemove = True
                            End If
                        Case Else

                    End Select
                End If

                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
