' Holds a list of ParametroCurriculoDisciplinaAnoEscolar records through SubSonic's ActiveList.
' Filter narrows the list in place: it applies each entry of the inherited wheres to every record
' by reading the property whose name matches the column, ignoring case. The method returns the
' same collection so that calls can be chained.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

<Serializable()> _
Public Class ParametroCurriculoDisciplinaAnoEscolarCollection
    Inherits ActiveList(Of ParametroCurriculoDisciplinaAnoEscolar, ParametroCurriculoDisciplinaAnoEscolarCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As ParametroCurriculoDisciplinaAnoEscolarCollection
        ' Iterates from the last index down, so removing record i never shifts the records that
        ' are still unvisited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim ParametroCurriculoDisciplinaAnoEscolar As ParametroCurriculoDisciplinaAnoEscolar = Me(i)

            For Each where As Where In wheres
                Dim remove As Boolean = False

                Dim equalProperty As Reflection.PropertyInfo = ParametroCurriculoDisciplinaAnoEscolar.GetType().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                If equalProperty.CanRead Then
                    Dim equalValue As Object = equalProperty.GetValue(ParametroCurriculoDisciplinaAnoEscolar, Nothing)
                    ' Only Equals comparisons can remove a record, and only when the property
                    ' value differs from the parameter value. Any other comparison keeps the
                    ' record.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(equalValue, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If

                If remove Then
                    Me.Remove(ParametroCurriculoDisciplinaAnoEscolar)
                    ' Once a record is removed, the remaining wheres are skipped for it.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
