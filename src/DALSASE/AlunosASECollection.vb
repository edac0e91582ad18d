' Keeps a serializable list of AlunosASE rows with an in-memory Filter that removes each row whose
' matching property differs from any Equals criterion in the inherited wheres list. The list is
' changed in place and returned.
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the AlunosASE class.
''' </summary>
<System.Serializable()> _
Public Class AlunosASECollection
    Inherits ActiveList(Of AlunosASE, AlunosASECollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>AlunosASECollection</returns>
    Public Overloads Function Filter() As AlunosASECollection
        ' Iterating backwards means Remove never shifts an item that still has to be checked.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As AlunosASE = Me(i)
            For Each col As SubSonic.Where In wheres
                Dim compare As Boolean = False
                ' Column names are matched to public instance properties ignoring case.
                Dim val As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If val.CanRead Then
                    Dim testval As Object = val.GetValue(item, Nothing)
                    ' Comparisons other than Equals never cause removal.
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(testval, col.ParameterValue) Then
                                compare = True
                            End If
                    End Select
                End If
                If compare Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Callers get this same instance, now holding only the rows that passed.
        Return Me
    End Function


End Class
End Namespace
