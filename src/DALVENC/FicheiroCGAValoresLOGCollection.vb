' Keeps a serializable list of FicheiroCGAValoresLOG records and filters it in place, removing
' each record whose property values fail the list's stored where clauses.
Imports SubSonic

Namespace LorroTix.DALVENC
<Serializable>
Public Class FicheiroCGAValoresLOGCollection
    Inherits ActiveList(Of FicheiroCGAValoresLOG, FicheiroCGAValoresLOGCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As FicheiroCGAValoresLOGCollection
        ' Walking from the last index down stops removals from shifting items not yet visited.
        For index As Integer = Me.Count - 1 To 0 Step -1
            Dim item As FicheiroCGAValoresLOG = Me(index)
            For Each whereClause As Where In Me.wheres
                Dim removeItem As Boolean = False

                ' The column name matches a public instance property, ignoring case.
                Dim propertyInfo As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If propertyInfo.CanRead Then
                    Dim value As Object = propertyInfo.GetValue(item, Nothing)

                    ' Only Equals clauses can remove an item; other comparisons keep it.
                    Select Case whereClause.Comparison
                        Case Comparison.Equals

                            If Not Object.Equals(value, whereClause.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select

                End If

                If removeItem Then
                    Me.Remove(item)
                    ' A removed item is not tested against the remaining clauses.
                    Exit For
                End If
            Next
        Next

        ' Returns this same list, now filtered.
        Return Me
    End Function

End Class
End Namespace
