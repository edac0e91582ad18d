' Adds discipline 15 to the curriculum of every non-official course with internal code 385, unless
' that course already has a C_MatrizCurricular row for the discipline. The course list is read
' once. Each course key then drives its own existence check and, when needed, one creation call.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    Friend Class Profij_201305
        Inherits LorroTix.ProfijHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Estatistica
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 10, 17, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub


        Public Overrides Sub ChildRun(pkEscola As Integer)

            'Adiciona disciplinenia a todos os 385

            Dim dt As DataTable = Q([Shared].BdItem.Estatistica, "SELECT PK_Curso FROM C_Curso where Codigo_Interno = 385 and CursoOficial = 0 ", SQL.EmptyParam)

            For Each dr As DataRow In dt.Rows

                ' The 0 given here as the fallback is the same value the next line treats as no
                ' course.
                Dim pkCurso As Integer = DataRows.Try(dr, "PK_Curso", 0)

                If pkCurso = 0 Then Continue For
                Dim dtMatriz As DataTable = Q([Shared].BdItem.Estatistica, "SELECT PK_MatrizCurricular , FK_Curso  FROM C_MatrizCurricular where FK_Curso = {0} and FK_Disciplina = 15 ".FormatWith(pkCurso), SQL.EmptyParam)

                ' An existing row for discipline 15 means the course is already covered, so
                ' rerunning this update adds no duplicate. For example, a course with one such row
                ' is left as it is.
                If dtMatriz.Rows.Count > 0 Then Continue For


                'CriaMatrizEDistribuicaoCurricularByIdCurso(int PkCurso, byte sequencia, int pkDisciplina, string areaDisciplinencia, string categoria, byte horasNaoPresenciais, short horasPresenciais, short duracao)
                Call CriaMatrizEDistribuicaoCurricularByIdCurso(pkCurso, 2, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)

            Next

        End Sub


        Public Overrides Function Version() As String
            Return "2013.05"
        End Function

    End Class


End Namespace
