' Holds FaltasDescontaVencimento records in a SubSonic ActiveList and can trim them in memory
' against the list's where conditions by removing rows that fail them.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
#Region " FaltasDescontaVencimentoCollection Class "

''' <summary>
''' Collection class for the FaltasDescontaVencimento class.
''' </summary>
<Serializable()> _
Public Class FaltasDescontaVencimentoCollection
    Inherits ActiveList(Of FaltasDescontaVencimento, FaltasDescontaVencimentoCollection)

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>FaltasDescontaVencimentoCollection</returns>
    Public Function Filter() As FaltasDescontaVencimentoCollection
        ' Walks from the last index down, so removing an item does not shift positions still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As FaltasDescontaVencimento = Me(i)
            For Each whereItem As Where In Me.wheres
                Dim match As Boolean = False
                ' Finds the column as a public instance property, ignoring case.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions are tested; other comparisons leave match False and
                    ' keep the item.
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, whereItem.ParameterValue) Then
                                ' A value differing from the condition's value marks the item for
                                ' removal.
                                match = True
                            End If
                    End Select
                End If
                If match Then
                    Me.Remove(item)
                    ' Skips the remaining conditions once the item is removed.
                    Exit For
                End If
            Next
        Next
        ' Returns this same trimmed instance, not a new collection.
        Return Me
    End Function

End Class
#End Region
End Namespace
