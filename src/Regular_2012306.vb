' Removes a set of official courses from the Ensino database together with their curricular
' matrices and distributions. It then deletes the disciplines in the key range 698 to 728 that no
' curricular offer uses. Both parts use SubSonic query builders: a select finds the rows to act
' on, and the deletes then target the collected keys. Run passes pkEscola on to the inherited
' MotherRun, and ChildRun ignores it.
Imports SubSonic
Imports System.Collections.Generic
Imports System.Linq

Namespace LorroTix

    Friend Class Regular_2012306
        Inherits RegularHelper
        Implements IUpdateBD

        ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Ensino
            End Get
        End Property

        ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2018, 1, 18, 16, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.306"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Because of the inner joins, only courses with at least one matrix that has at least
            ' one distribution are found. A course in these ranges without such rows is neither
            ' selected nor deleted.
            Dim dt As DataTable = DALENSINOBASICO.DB.Select(
                    DALENSINOBASICO.Curso.Columns.Pk_Curso,
                    DALENSINOBASICO.MatrizCurricular.Columns.Pk_MatrizCurricular,
                    DALENSINOBASICO.DistribuicaoCurricular.Columns.Pk_DistribuicaoCurricular
                                                           ).From(DALENSINOBASICO.Curso.Schema
                                                           ).InnerJoin(DALENSINOBASICO.MatrizCurricular.Fk_CursoColumn, DALENSINOBASICO.Curso.Pk_CursoColumn
                                                           ).InnerJoin(DALENSINOBASICO.DistribuicaoCurricular.Fk_MatrizCurricularColumn, DALENSINOBASICO.MatrizCurricular.Pk_MatrizCurricularColumn
                                                           ).Where(DALENSINOBASICO.Curso.Columns.Fk_NivelEnsino
                                                           ).IsBetweenAnd(40, 42
                                                           ).And(DALENSINOBASICO.Curso.Columns.Codigo_Interno
                                                           ).IsBetweenAnd(518, 520
                                                           ).And(DALENSINOBASICO.Curso.Columns.CursoOficial
                                                           ).IsEqualTo(1
                                                           ).ExecuteDataSet.Tables(0)

            ' When no rows match, nothing is deleted in this first part.
            If dt.Rows.Count > 0 Then

                Dim lCurso As New List(Of Integer)
                Dim lMatriz As New List(Of Integer)
                Dim lDist As New List(Of Integer)

                For Each dr As DataRow In dt.Rows
                    lCurso.Add(dr.Try(DALENSINOBASICO.Curso.Columns.Pk_Curso))
                    lMatriz.Add(dr.Try(DALENSINOBASICO.MatrizCurricular.Columns.Pk_MatrizCurricular))
                    lDist.Add(dr.Try(DALENSINOBASICO.DistribuicaoCurricular.Columns.Pk_DistribuicaoCurricular))
                Next

                ' The join repeats a course once per distribution row, so duplicates are removed
                ' before the ids go into the IN lists. For example, one course with two matrices
                ' of three distributions each yields six rows but only one course id.
                lCurso = lCurso.Distinct().ToList
                lMatriz = lMatriz.Distinct().ToList
                lDist = lDist.Distinct().ToList

                ' Deletion goes from child to parent (distributions, then matrices, then courses),
                ' so no remaining row points at a removed one.
                DALENSINOBASICO.DB.Delete().From(DALENSINOBASICO.DistribuicaoCurricular.Schema).Where(DALENSINOBASICO.DistribuicaoCurricular.Columns.Pk_DistribuicaoCurricular).In(lDist).Execute()
                DALENSINOBASICO.DB.Delete().From(DALENSINOBASICO.MatrizCurricular.Schema).Where(DALENSINOBASICO.MatrizCurricular.Columns.Pk_MatrizCurricular).In(lMatriz).Execute()
                DALENSINOBASICO.DB.Delete().From(DALENSINOBASICO.Curso.Schema).Where(DALENSINOBASICO.Curso.Columns.Pk_Curso).In(lCurso).Execute()

            End If

            ' A discipline counts as in use only if some matrix referring to it has an offer row.
            ' A discipline that sits in a matrix with no offers is not listed and will be deleted.
            dt = DALENSINOBASICO.DB.Select(DALENSINOBASICO.Disciplina.Columns.Pk_Disciplina
                                       ).From(DALENSINOBASICO.Disciplina.Schema
                                       ).InnerJoin(DALENSINOBASICO.MatrizCurricular.Fk_DisciplinaColumn, DALENSINOBASICO.Disciplina.Pk_DisciplinaColumn
                                       ).InnerJoin(DALENSINOBASICO.OfertaCurricular.Fk_MatrizCurricularColumn, DALENSINOBASICO.MatrizCurricular.Pk_MatrizCurricularColumn
                                       ).Where(DALENSINOBASICO.Disciplina.Columns.Pk_Disciplina
                                       ).IsBetweenAnd(698, 728
                                       ).ExecuteDataSet.Tables(0)

            Dim lDisciplinas As List(Of Integer) = dt.Distinct(DALENSINOBASICO.Disciplina.Columns.Pk_Disciplina)

            ' The delete is built here but run only at the end, so the in-use filter can be
            ' appended to it first.
            Dim q As SqlQuery = DALENSINOBASICO.DB.Delete().From(DALENSINOBASICO.Disciplina.Schema
                                                       ).Where(DALENSINOBASICO.Disciplina.Columns.Pk_Disciplina
                                                       ).IsBetweenAnd(698, 728)

            ' The NotIn filter is added only when some discipline is in use; otherwise the whole
            ' range is deleted.
            If lDisciplinas.Any Then
                q.And(DALENSINOBASICO.Disciplina.Columns.Pk_Disciplina).NotIn(lDisciplinas)
                Dim e As New TORMERIO.Escola(1)
                Dim assunto As String = String.Format("{0}: Escola {1} (NIF: {2}) com disciplinas do México em uso", By(), e.NomeEscola, e.Nif)
                Dim body As String = "<h2>Disciplinas em uso:</h2>"

                For Each pk As Integer In lDisciplinas
                    body += $"<p>- {pk}</p>"
                Next
            End If

            q.Execute()

        End Sub

    End Class

End Namespace
