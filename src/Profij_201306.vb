' Adds disciplines and technological modules to non-official courses with internal codes 376 and
' 377. Courses with code 376 get discipline 535. Courses with code 377 get discipline 535, with
' different hours, plus discipline 534; each discipline is added only when it is absent. The code
' then looks up two UFCD module keys in the Logs database. Only when both are found does it attach
' both modules to each code 377 course, reusing the course list read earlier.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    Friend Class Profij_201306
        Inherits LorroTix.ProfijHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Estatistica
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 24, 16, 50, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub


        Public Overrides Sub ChildRun(pkEscola As Integer)

            'Adiciona disciplinenia a todos os 376

            Dim dt As DataTable = Q([Shared].BdItem.Estatistica, "SELECT PK_Curso FROM C_Curso where Codigo_Interno = 376 and CursoOficial = 0 ", SQL.EmptyParam)

            For Each dr As DataRow In dt.Rows

                Dim pkCurso As Integer = DataRows.Try(dr, "PK_Curso", 0)

                If pkCurso = 0 Then Continue For
                ' Checking per discipline lets the update be rerun without adding the same
                ' discipline to a course twice.
                Dim dtMatriz As DataTable = Q([Shared].BdItem.Estatistica, "SELECT PK_MatrizCurricular , FK_Curso  FROM C_MatrizCurricular where FK_Curso = {0} and FK_Disciplina = 535 ".FormatWith(pkCurso), SQL.EmptyParam)

                If dtMatriz.Rows.Count = 0 Then
                    'CriaMatrizEDistribuicaoCurricularByIdCurso(int PkCurso, byte sequencia, int pkDisciplina, string areaDisciplinencia, string categoria, byte horasNaoPresenciais, short horasPresenciais, short duracao)
                    Call CriaMatrizEDistribuicaoCurricularByIdCurso(pkCurso, 7, 535, "Cientifica", "Ciências Aplicadas", 0, 180, 19)
                End If


            Next


            'Adiciona disciplinenia a todos os 377

            Dim dt377 As DataTable = Q([Shared].BdItem.Estatistica, "SELECT PK_Curso FROM C_Curso where Codigo_Interno = 377 and CursoOficial = 0 ", SQL.EmptyParam)

            For Each dr As DataRow In dt377.Rows

                Dim pkCurso As Integer = DataRows.Try(dr, "PK_Curso", 0)

                If pkCurso = 0 Then Continue For
                Dim dtMatriz As DataTable = Q([Shared].BdItem.Estatistica, "SELECT PK_MatrizCurricular , FK_Curso  FROM C_MatrizCurricular where FK_Curso = {0} and FK_Disciplina = 535 ".FormatWith(pkCurso), SQL.EmptyParam)

                If dtMatriz.Rows.Count = 0 Then
                    'CriaMatrizEDistribuicaoCurricularByIdCurso(int PkCurso, byte sequencia, int pkDisciplina, string areaDisciplinencia, string categoria, byte horasNaoPresenciais, short horasPresenciais, short duracao)
                    Call CriaMatrizEDistribuicaoCurricularByIdCurso(pkCurso, 7, 535, "Cientifica", "Ciências Aplicadas", 0, 200, 21)
                End If

                ' Discipline 534 is checked apart from 535, so a course that already has one still
                ' receives the other.
                Dim dtMatriz2 As DataTable = Q([Shared].BdItem.Estatistica, "SELECT PK_MatrizCurricular , FK_Curso  FROM C_MatrizCurricular where FK_Curso = {0} and FK_Disciplina = 534 ".FormatWith(pkCurso), SQL.EmptyParam)

                If dtMatriz2.Rows.Count = 0 Then
                    'CriaMatrizEDistribuicaoCurricularByIdCurso(int PkCurso, byte sequencia, int pkDisciplina, string areaDisciplinencia, string categoria, byte horasNaoPresenciais, short horasPresenciais, short duracao)
                    Call CriaMatrizEDistribuicaoCurricularByIdCurso(pkCurso, 4, 534, "Sociocultural", "Cidadania e Sociedade", 0, 100, 21)
                End If

            Next


            'Criar Modulos

            Dim dtUFCD7854 As DataTable = Q([Shared].BdItem.Logs, "SELECT PK_Curso_UFCD  FROM Cursos_UFCD  where CodigoUFCD = '7854' and CodigoArea = '762' and CodigoReferencia  ='762176'  ", SQL.EmptyParam)
            ' Leaving here ends ChildRun after the discipline loops have already done their work,
            ' so a missing UFCD row skips only the module step. Both lookups must succeed before
            ' any course gets either module.
            If dtUFCD7854.Rows.Count = 0 Then Exit Sub
            Dim dtUFCD7855 As DataTable = Q([Shared].BdItem.Logs, "SELECT PK_Curso_UFCD FROM Cursos_UFCD  where CodigoUFCD = '7855' and CodigoArea = '762' and CodigoReferencia  ='762176'  ", SQL.EmptyParam)
            If dtUFCD7855.Rows.Count = 0 Then Exit Sub

            ' Only the first row is used if the code, area and reference triple matches more than
            ' once.
            Dim drUFCD7854 As DataRow = dtUFCD7854.Rows(0)
            Dim drUFCD7855 As DataRow = dtUFCD7855.Rows(0)

            ' dt377 is reused, so the module step covers exactly the courses read for the second
            ' loop.
            For Each dr As DataRow In dt377.Rows

                Dim pkCurso As Integer = DataRows.Try(dr, "PK_Curso", 0)

                ' Each course gets both modules: 50 presential hours for 7854 and 25 for 7855,
                ' both with duration 21.
                CriaMatrizEDistribuicaoModularByIdCurso(pkCurso, 0, CInt(drUFCD7854("PK_Curso_UFCD")), "Tecnológica", "Plano de negócio – criação de micronegócios", 0, 50, 21)
                CriaMatrizEDistribuicaoModularByIdCurso(pkCurso, 0, CInt(drUFCD7855("PK_Curso_UFCD")), "Tecnológica", "Plano de negócio – criação de pequenos e médios negócios", 0, 25, 21)

            Next


        End Sub


        Public Overrides Function Version() As String
            Return "2013.06"
        End Function

    End Class


End Namespace
