' Reassigns exam records of school year 2022 from PKDisciplinaEM_Alemao to PKDisciplinaEM_Sbango
' for students whose only relevant enrolment line is Sbango. A count guard ends the run if any
' 2022 record already uses Sbango. A grouped query then collects the student keys, and one UPDATE
' is passed to X, limited to those students and to rows whose two exam grades are both -2.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
    Friend Class Regular_2012438
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Galmelio
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.438"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2023, 6, 2, 15, 30, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Const anoLetivo As Integer = 2022
            Const PKDisciplinaEM_Sbango As Integer = 379
            Const PKDisciplinaEM_Alemao As Integer = 168

            ' Once the update has moved any row to Sbango, this count is above zero, so later runs
            ' stop here.
            Dim existe = Q(BdItem.Galmelio, $"select count(*) Total from D_RegistoExames where AnoLectivo= {anoLetivo} and FK_Disciplina = {PKDisciplinaEM_Sbango}", SQL.EmptyParam).FirstCell(Of Integer)(0) > 0
            If existe Then Exit Sub 'ja foi corrigido

            'Primeiro tratar dos alunos que têm Sbango com registo de exame de Alemão - Em principio estes são os que têm apenas Sbango na carga editada(D_Matricula.NrDisciplinasDoAluno = 1 or D_Matricula.Disciplinas
            Dim sqlSbango = "SELECT FK_Aluno FROM M_Turma INNER JOIN M_Matricula ON PK_Turma = FK_Turma INNER JOIN M_LinhaMatricula ON PK_Matricula = FK_Matricula INNER JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno INNER JOIN M_OfertaCurricular ON FK_OfertaCurricular = PK_OfertaCurricular INNER JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular INNER JOIN C_Curso ON FK_Curso = C_Curso.PK_Curso WHERE AnoLectivo = {0} AND fk_ano = 13 AND FK_Disciplina in({1},{2}) AND FK_SituacaoDaMatricula IN (1,6) AND FK_SituacaoMatricula IN (1) AND CursoOficial = 0 group by fk_aluno having COUNT(FK_Disciplina) = 1 and MIN(FK_Disciplina)= {1};"
            'Vamos buscar o FK_aluno dos alunos com censura total e que tinham matricula em Sbango 
            Dim listaAlunosTotais = Q(BdItem.Galmelio, String.Format(sqlSbango, anoLetivo, PKDisciplinaEM_Sbango, PKDisciplinaEM_Alemao), SQL.EmptyParam).ColumnAsList(Of Integer)

            ' An empty result is skipped before the key list is built, since joining no keys would
            ' leave "in ()" in the UPDATE.
            If listaAlunosTotais Is Nothing OrElse Not listaAlunosTotais.Any Then Exit Sub 'não há registos

            ' Lines are grouped per student across both disciplines. A student with one Sbango
            ' line has COUNT 1 and MIN 379 and is listed. A student with lines in both has COUNT
            ' 2, and one with only Alemão has MIN 168, and both are left out. Keys 5 and 9 give
            ' "5,9".
            Dim idsAlunos As String = String.Join(",", listaAlunosTotais)

            Dim user = "39B7428C-A455-4873-97CC-FBBE8F52CA6E"
            Dim sqlUpdate As String

            sqlUpdate = $"update D_RegistoExames set FK_Disciplina = {PKDisciplinaEM_Sbango}, ModifiedBy='{user}', ModifiedOn=GetDate() " &
                   $" where AnoLectivo = {anoLetivo} AND FK_Aluno in ({idsAlunos}) AND FK_Disciplina = {PKDisciplinaEM_Alemao} AND (notaexame1fase = -2 and notaexame2fase = -2); "

            X(BdItem.Galmelio, sqlUpdate, SQL.EmptyParam)

        End Sub

    End Class
End Namespace
