' Strongly typed SubSonic list of FicheiroIRSValoresLOG records whose Filter removes, in place,
' items that fail the list's where criteria.
Imports SubSonic

Namespace LorroTix.DALPESSOAL

<Serializable>
Public Class FicheiroIRSValoresLOGCollection
    Inherits ActiveList(Of FicheiroIRSValoresLOG, FicheiroIRSValoresLOGCollection)
    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>FicheiroIRSValoresLOGCollection</returns>
    Public Function Filter() As FicheiroIRSValoresLOGCollection
        ' Walks backwards so removing an item doesn't shift the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As FicheiroIRSValoresLOG = Me(i)
            For Each where As Where In wheres
                Dim shouldRemove As Boolean = False
                ' The where's column name is matched to a public instance property, ignoring case.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propVal As Object = pi.GetValue(item, Nothing)
                    ' Only Equals is handled, so criteria with any other comparison never remove
                    ' an item.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(propVal, where.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' One failed criterion is enough, so the item's remaining criteria are
                    ' skipped.
                    Exit For
                End If
            Next
        Next
        ' Returns the same, now reduced, instance rather than a copy.
        Return Me
    End Function

End Class

End Namespace
