' A SubSonic active-record list of FicheiroSSValoresLOG items that can be narrowed in memory.
' Filter drops every loaded item that fails one of the list's Where conditions.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable()>
Public Class FicheiroSSValoresLOGCollection
        Inherits ActiveList(Of FicheiroSSValoresLOG, FicheiroSSValoresLOGCollection)

    Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>FicheiroSSValoresLOGCollection</returns>
        Public Function Filter() As FicheiroSSValoresLOGCollection
            ' Walking from the last index down means removing item i never shifts any index still
            ' to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FicheiroSSValoresLOG = Me(i)
                For Each condition As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' The property is found by the condition's column name, ignoring case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; other comparisons leave it in
                        ' place.
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                ' Object.Equals lets two Nothing values count as a match.
                                If Not Object.Equals(val, condition.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If

                    If shouldRemove Then
                        Me.Remove(item)
                        ' Once removed, the item's remaining conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            ' The same instance is returned, now filtered in place.
            Return Me
        End Function

    End Class

End Namespace
