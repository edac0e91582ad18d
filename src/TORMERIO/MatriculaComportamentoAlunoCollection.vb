' Provides the typed SubSonic list for MatriculaComportamentoAluno records. Its one addition,
' Filter, removes in place every item whose property fails an Equals condition in the list's
' wheres, then returns the same list.
Imports SubSonic

Namespace LorroTix.TORMERIO

''' <summary>
''' Strongly-typed collection for the MatriculaComportamentoAluno class.
''' </summary>
<Serializable()> _
Public Class MatriculaComportamentoAlunoCollection
    Inherits ActiveList(Of MatriculaComportamentoAluno, MatriculaComportamentoAlunoCollection)

#Region "FILTRO DE EXCLUIDOS"

    Public Function Filter() As MatriculaComportamentoAlunoCollection
        ' Walks backward so that removals don't shift items not yet visited. An item stays only if
        ' it passes every Equals condition, and other comparisons never remove anything.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As MatriculaComportamentoAluno = Me(i)
            For Each condition As Where In wheres
                Dim toRemove As Boolean = False
                Dim property2 As Reflection.PropertyInfo = item.[GetType]().GetProperty(condition.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                If property2.CanRead Then
                    Dim value As Object = property2.GetValue(item, Nothing)
                    Select Case condition.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, condition.ParameterValue) Then
                                toRemove = True
                            End If
                    End Select
                End If

                If toRemove Then
                    Me.Remove(item)
                    Exit For
                End If

            Next

        Next

        Return Me
    End Function

#End Region

End Class

End Namespace
