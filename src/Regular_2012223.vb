' Runs one update step on the Regular database. ChildRun fixes subject names and the curricular
' matrices for courses 470, 471 and 472, and relabels their Estágio Formativo category. It then
' copies student and course keys from each enrolment onto M_MatriculaAlunoCEFECT and M_Habilitacao
' rows. Last, it renames the FK_Matricula column on both tables to FK_Matricula_unused. Each
' backfill reads through FK_Matricula, so each rename has to come after the loop that reads it.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
    Friend Class Regular_2012223
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Regular
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 8, 7, 16, 6, 0)
            End Get
        End Property

        ''' <summary>
        ''' Run passes pkEscola straight to the inherited MotherRun, and the changes for this step
        ''' live in ChildRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CorrigeNomeDisciplina(583, "Estágio Formativo (UFCD)")

            CriaDisciplina(858, "Estágio Formativo (CRE)", "E.F.UFCD", "EF", 1, True)

            ' The numbers 470, 471 and 472 come back as C_Curso.Codigo_Interno in the update that
            ' follows.
            CriaMatrizEDistribuicaoCurricular(470, 858, 0, "Estágio Formativo (CRE)", "", 0, New Double(0) {0}, 0)
            CriaMatrizEDistribuicaoCurricular(471, 858, 0, "Estágio Formativo (CRE)", "", 0, New Double(0) {0}, 0)
            CriaMatrizEDistribuicaoCurricular(472, 858, 0, "Estágio Formativo (CRE)", "", 0, New Double(0) {0}, 0)

            ' The update changes only matrix rows whose course has Codigo_Interno 470, 471 or 472
            ' and whose Categoria is exactly 'Estágio Formativo'. A second run therefore finds
            ' nothing left to relabel.
            SQL.X(BdItem.Regular, "update C_MatrizCurricular set Categoria = 'Estágio Formativo (UFCD)', ModifiedBy = '" & By() & "', ModifiedOn = getdate() from C_MatrizCurricular  join C_Curso on FK_Curso = PK_Curso where Codigo_Interno in (470, 471, 472) and Categoria = 'Estágio Formativo'")


            CriaCampo("Horas", "M_MatriculaAlunoCEFECT", BDs.DataType.FLOAT)
            CriaCampo("Nota", "M_MatriculaAlunoCEFECT", BDs.DataType.INT)

            CriaCampo("FK_Aluno", "M_MatriculaAlunoCEFECT", BDs.DataType.INT)
            CriaCampo("FK_Curso", "M_MatriculaAlunoCEFECT", BDs.DataType.INT)
            ' The inner joins keep only CEFECT rows whose enrolment's class has at least one
            ' curricular offer, and this loop leaves all other rows alone. When a class's offers
            ' span several courses, DISTINCT still gives one row per course for the same Id, so
            ' the last update for that Id wins.
            Using dt = SQL.Q(BdItem.Regular, "select distinct PK_MatriculaAlunoCEFECT Id, M_Matricula.FK_Aluno, C_MatrizCurricular.FK_Curso from M_MatriculaAlunoCEFECT join M_Matricula on FK_Matricula = PK_Matricula join M_Turma on M_Matricula.FK_Turma = PK_Turma join M_OfertaCurricular on PK_Turma = M_OfertaCurricular.FK_Turma join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular")
                For Each dr As DataRow In dt.Rows
                    Dim pkMaluno = dr.Try("Id", 0)
                    Dim fkAluno = dr.Try("FK_Aluno", 0)
                    Dim fkCurso = dr.Try("FK_Curso", 0)
                    SQL.X(BdItem.Regular, "update M_MatriculaAlunoCEFECT set FK_Aluno = {0}, FK_Curso = {1}, ModifiedBy = '{2}', ModifiedOn = getdate() where PK_MatriculaAlunoCEFECT = {3}".FormatWith(fkAluno, fkCurso, By(), pkMaluno))
                Next
            End Using
            ' The rename must come after the loop, because the select above joins on the column
            ' under its old name, FK_Matricula.
            AlteraNomeCampoNaTabela("M_MatriculaAlunoCEFECT", "FK_Matricula", "FK_Matricula_unused")

            CriaCampo("FK_Aluno", "M_Habilitacao", BDs.DataType.INT)
            CriaCampo("FK_Curso", "M_Habilitacao", BDs.DataType.INT)

            ' This is the same backfill as for M_MatriculaAlunoCEFECT, with the same inner-join
            ' filtering and the same last-write-wins result when one class maps to several
            ' courses.
            Using dt = SQL.Q(BdItem.Regular, "select distinct PK_Habilitacao Id, M_Matricula.FK_Aluno, C_MatrizCurricular.FK_Curso from M_Habilitacao join M_Matricula on FK_Matricula = PK_Matricula join M_Turma on M_Matricula.FK_Turma = PK_Turma join M_OfertaCurricular on PK_Turma = M_OfertaCurricular.FK_Turma join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular")
                For Each dr As DataRow In dt.Rows
                    Dim pk = dr.Try("Id", 0)
                    Dim fkAluno = dr.Try("FK_Aluno", 0)
                    Dim fkCurso = dr.Try("FK_Curso", 0)
                    SQL.X(BdItem.Regular, "update M_Habilitacao set FK_Aluno = {0}, FK_Curso = {1}, ModifiedBy = '{2}', ModifiedOn = getdate() where PK_Habilitacao = {3}".FormatWith(fkAluno, fkCurso, By(), pk))
                Next
            End Using
            AlteraNomeCampoNaTabela("M_Habilitacao", "FK_Matricula", "FK_Matricula_unused")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.223"
        End Function
    End Class

End Namespace
