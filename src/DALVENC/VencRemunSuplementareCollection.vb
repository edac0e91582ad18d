' Holds VencRemunSuplementare records as a SubSonic active list, and its Filter narrows the loaded
' list in memory using the where-clauses in the inherited wheres collection. Filter removes any
' item whose matching property fails an Equals clause and returns the same instance.
Imports SubSonic

Namespace LorroTix.DALVENC
<System.Serializable()> _
Public Class VencRemunSuplementareCollection
    Inherits ActiveList(Of VencRemunSuplementare, VencRemunSuplementareCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>VencRemunSuplementareCollection</returns>
    Function Filter() As VencRemunSuplementareCollection
        ' Walking backwards keeps removals from shifting the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencRemunSuplementare = Me(i)

            For Each whereClause As Where In Me.wheres
                Dim shouldRemove As Boolean = False

                ' The property is looked up ignoring case.
                Dim prop = item.[GetType]().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim compareTo As Object = prop.GetValue(item, Nothing)

                    ' Only Equals clauses can remove an item; other comparison kinds leave it in
                    ' place.
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(compareTo, whereClause.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If

                If shouldRemove Then
                    Me.Remove(item)
                    ' Once one clause fails, the item is gone, so its remaining clauses are
                    ' skipped.
                    Exit For
                End If

            Next
        Next
        ' The list is changed in place rather than copied.
        Return Me
    End Function

End Class
End Namespace
