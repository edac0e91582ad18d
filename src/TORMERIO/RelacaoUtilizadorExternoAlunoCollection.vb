' Provides the list type for RelacaoUtilizadorExternoAluno records, with a Filter method that
' works in memory on rows already loaded, without querying the database again.
Imports SubSonic

Namespace LorroTix.TORMERIO

  <Serializable()> _
  Public Class RelacaoUtilizadorExternoAlunoCollection
      Inherits ActiveList(Of RelacaoUtilizadorExternoAluno, RelacaoUtilizadorExternoAlunoCollection)
    ''' <summary>
    ''' Removes, in place, each item whose property named by a condition in wheres fails an Equals
    ''' comparison. The loop runs backward so removals do not skip items, and the same instance is
    ''' returned.
    ''' </summary>
    Public Function Filter() As RelacaoUtilizadorExternoAlunoCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RelacaoUtilizadorExternoAluno = Me(i)
            For Each column As SubSonic.Where In wheres
                Dim remove As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case column.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, column.ParameterValue) Then remove = True
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    End Class

End Namespace
