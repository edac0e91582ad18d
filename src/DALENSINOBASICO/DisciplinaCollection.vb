' A typed SubSonic list of Disciplina records. Filter applies the list's stored where conditions
' in memory, using reflection to read the property named by each condition.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' Strongly-typed collection for the Disciplina class.
''' </summary>
<Serializable()> 
Public Class DisciplinaCollection
    Inherits ActiveList(Of Disciplina, DisciplinaCollection)
    
    Public Sub New()
    End Sub
    
    ''' <summary>
    ''' Removes, in place, each item for which any Equals condition fails, and returns the same
    ''' list. Conditions with any other comparison are ignored.
    ''' </summary>
    Public Function Filter() As DisciplinaCollection
        ' Walks backward, so removing the current item does not shift the items still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Disciplina = Me(i)
            For Each Where As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                ' Finds the property by column name, ignoring case, so a condition on "PK_X"
                ' matches a property named Pk_X.
                Dim val As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If val.CanRead Then
                    Dim testVal As Object = val.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(testVal, Where.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' Once an item has been removed, its remaining conditions are not checked.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class

End Namespace
