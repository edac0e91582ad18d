' Holds Pessoal records and prunes them in place, dropping any item whose property fails an Equals
' where condition.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable>
Public Class PessoalCollection
    Inherits ActiveList(Of Pessoal, PessoalCollection)
    Public Sub New()

    End Sub

    Public Function Filter() As PessoalCollection
        ' Walking backward lets removals happen without skipping unvisited items.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim pessoal As Pessoal = Me(i)
            For Each wh As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' Column names match public instance properties ignoring case.
                Dim pi As System.Reflection.PropertyInfo = pessoal.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(pessoal, Nothing)
                    ' Other comparison kinds never remove an item.
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(pessoal)
                    ' Later conditions are skipped once an item is removed.
                    Exit For
                End If
            Next
        Next
        ' Returns this same list, not a copy.
        Return Me
    End Function


End Class

End Namespace
