' A typed list of Me_VinculoEntidade records with an in-memory Filter that removes, in place,
' every loaded item failing one of the Equals conditions stored in the list's wheres, then returns
' the same list.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    '''Strongly-typed collection for the Me_VinculoEntidade class.
    '''</summary>
    <Serializable()> _
    Public Class Me_VinculoEntidadeCollection
        Inherits ActiveList(Of Me_VinculoEntidade, Me_VinculoEntidadeCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>Me_VinculoEntidadeCollection</returns>
        Public Function Filter() As Me_VinculoEntidadeCollection
            ' Iterates from the last index down so removals do not move the items still to be
            ' checked.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Me_VinculoEntidade = Me(i)
                For Each filterWhere As Where In Me.wheres
                    Dim removeItem As Boolean = False
                    ' Matched to a property name, ignoring case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(filterWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals can remove an item; other comparisons leave it in the list.
                        Select Case filterWhere.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on boxed values needs a matching type as well as a
                                ' matching value, so an Integer property does not equal a Long
                                ' parameter of the same number.
                                If Not Object.Equals(val, filterWhere.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
End Namespace
