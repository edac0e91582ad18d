' Filters a list of DescritorMetaDium records in memory, using the Where conditions in the
' inherited wheres list. An item is removed when the property named by a condition is not equal to
' that condition's value. Property names are matched without regard to case, and the method
' returns the same list it shortened.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
	Public Class DescritorMetaDiumCollection
        Inherits SubSonic.ActiveList(Of DescritorMetaDium, DescritorMetaDiumCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As DescritorMetaDiumCollection
            ' Walks from the last index down, so removing an item never shifts an index still to
            ' be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DescritorMetaDium = Me(i)

                For Each where As SubSonic.Where In wheres
                    Dim toRemove As Boolean = False
                    Dim test As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If test.CanRead Then
                        Dim val As Object = test.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    toRemove = True
                                End If
                        End Select
                    End If

                    If toRemove Then
                        Me.Remove(item)
                        ' Stops testing this item's remaining conditions once it has been removed.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
