' Five private migration steps of ActualizacaoService each change the schema or data behind the
' Basico connection and return True on success, or log a distinct error code with EscreveLogErro
' and return False. The first is by far the largest: it adds start and end school-year columns to
' C_Curso and fills them from course rows and class offerings, then drops Desactivado, adds new
' subjects and three CEF curricula, and rebuilds general-subject matrices for a set of internal
' course codes. The other four each run one or two fixed SQL statements. None of them opens a
' transaction, so statements that ran before an exception stay applied.
Imports System.Data
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports LorroTix.SubSonicHelper.ConnString


Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Actualização BD"

    ''' <remarks> 
    '''  - Atualiza corretamente valores das tabelas 'C_Curso' e 'C_MatrizCurricular'
    ''' </remarks>  
    Private Function Actualiza_2011_08_06_09_00_00() As Boolean
        ' Any exception anywhere below, including in the curriculum helpers, is logged under
        ' "2010.104" and makes the method return False. Work already sent to the database stays in
        ' place.
        Try
            Dim scripts As String = ""

            ' The year-filling block runs only when both CriaCampo calls return True. AndAlso
            ' skips the second call if the first returns False, and in that case execution goes
            ' straight to dropping Desactivado.
            If CriaCampo("AnoLectivoInicio", "C_Curso", "INT") AndAlso CriaCampo("AnoLectivoFim", "C_Curso", "INT") Then

                ' The joins keep only non-official courses that have a matrix with at least one
                ' curricular distribution. DISTINCT applies to the whole selected row, so one
                ' course can appear several times, for example once per FK_Ano.
                Dim cursoData As DataTable = GetDataSet(Basico, "SELECT DISTINCT PK_Curso, FK_Ano, Desactivado, FK_NivelEnsino, C.CreatedOn, C.ModifiedOn " & _
                                                                            "FROM C_Curso C " & _
                                                                            "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso " & _
                                                                            "JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_Matrizcurricular " & _
                                                                            "WHERE CursoOficial = 0").Tables(0)

                ' The distinct (course, school year) pairs for which some class has a curricular
                ' offering. When a course has entries here, they override the dates derived from
                ' CreatedOn and ModifiedOn.
                Dim ofertaData As DataTable = GetDataSet(Basico, "SELECT DISTINCT FK_Curso, AnoLectivo " & _
                                                                           "FROM M_Turma " & _
                                                                           "JOIN M_OfertaCurricular ON PK_Turma = FK_Turma " & _
                                                                           "JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular").Tables(0)

                ' Levels 14–17 get an end year computed from how many distinct years the course
                ' spans. All other levels are handled by the second loop.
                Dim cursosEspecificos As DataRow() = cursoData.Select("FK_NivelEnsino IN (14, 15, 16, 17)")

                For Each cursoId As Integer In (From x As DataRow In cursosEspecificos Select CType(x("PK_Curso"), Integer)).Distinct
                    ' The copy is what the deferred LINQ queries below capture, so each query
                    ' filters on this iteration's course.
                    Dim cursoIdAux As Integer = cursoId

                    ' The query is deferred and runs again on each Count and Min call.
                    ' ofertaData.Select filters with a DataTable expression string.
                    Dim oferta As IEnumerable(Of Integer) = (From x As DataRow In ofertaData.Select("FK_Curso = " & cursoIdAux) Select CType(x("AnoLectivo"), Integer)).Distinct

                    Dim cursoListaAux As IEnumerable(Of DataRow) = (From x As DataRow In cursosEspecificos Where CType(x("PK_Curso"), Integer) = cursoIdAux)

                    ' nQtd counts the distinct FK_Ano values of the course. A course with rows for
                    ' three distinct years gives nQtd = 3.
                    Dim nQtd As Integer = (From x As DataRow In cursoListaAux Select CType(x("FK_Ano"), Integer)).Distinct().Count()
                    ' The earliest CreatedOn among the course's rows. The set is never empty,
                    ' because cursoId was taken from these same rows.
                    Dim dataMin As Date = (From x As DataRow In cursoListaAux Select CType(x("CreatedOn"), Date)).Distinct().Min()

                    ' Day is always at least 1, so only the month decides. A course created on
                    ' 2010-10-05 gives 2010, and one created on 2010-03-01 gives 2009.
                    Dim iAnoInicio As Integer = If(dataMin.Day >= 1 AndAlso dataMin.Month >= 9, dataMin.Year, dataMin.Year - 1)
                    ' Example: a start of 2010 with nQtd = 3 gives an end of 2010 + 2 = 2012.
                    Dim iAnoFim As Integer = iAnoInicio + (nQtd - 1)

                    ' Real offerings take precedence. If oferta is {2011, 2012} and nQtd = 3, the
                    ' course gets 2011 to 2013, whatever its creation date.
                    If oferta.Count > 0 Then
                        iAnoInicio = oferta.Min()
                        iAnoFim = oferta.Min() + (nQtd - 1)
                    End If

                    ' One UPDATE per course is appended to a single batch that runs once, after
                    ' the loop.
                    scripts += "UPDATE C_Curso SET AnoLectivoInicio = " & iAnoInicio & ", AnoLectivoFim = " & iAnoFim & ", ModifiedBy = 'INOVAR-TRUNCATURA', ModifiedOn = GETDATE() WHERE PK_Curso = " & cursoId & "; "
                Next

                ' The batch is skipped when no course fell in this level group.
                If scripts <> "" Then ExecuteSQL(Basico, scripts, 0)

                ' The same cursoData rows are reused for the remaining levels, which are handled
                ' differently.
                cursosEspecificos = cursoData.Select("FK_NivelEnsino NOT IN (14, 15, 16, 17)")
                scripts = ""

                For Each cursoId As Integer In (From x As DataRow In cursosEspecificos Select CType(x("PK_Curso"), Integer)).Distinct

                    Dim cursoIdAux As Integer = cursoId

                    Dim oferta As IEnumerable(Of Integer) = (From x As DataRow In ofertaData.Select("FK_Curso = " & cursoIdAux) Select CType(x("AnoLectivo"), Integer)).Distinct

                    Dim cursoListaAux As IEnumerable(Of DataRow) = (From x As DataRow In cursosEspecificos Where CType(x("PK_Curso"), Integer) = cursoIdAux)

                    Dim dataMin As Date = (From x As DataRow In cursoListaAux Select CType(x("CreatedOn"), Date)).Distinct().Min()
                    ' The latest ModifiedOn is used as the end-date source only for deactivated
                    ' courses.
                    Dim dataMax As Date = (From x As DataRow In cursoListaAux Select CType(x("ModifiedOn"), Date)).Distinct().Max()

                    Dim iAnoInicio As Integer = If(dataMin.Day >= 1 AndAlso dataMin.Month >= 9, dataMin.Year, dataMin.Year - 1)
                    ' Active courses keep 0 as their end year unless an offering rule below
                    ' changes it.
                    Dim iAnoFim As Integer = 0

                    ' Desactivado is read from the first row of the course. Any other rows for the
                    ' same course are not consulted.
                    Dim desactivado As Boolean = CType(cursoListaAux(0)("Desactivado"), Boolean)
                    ' The same September rule applies to dataMax. A course last modified on
                    ' 2012-06-15 gets an end year of 2011, and one modified on 2012-09-20 gets
                    ' 2012.
                    If desactivado Then iAnoFim = If(dataMax.Day >= 1 AndAlso dataMax.Month >= 9, dataMax.Year, dataMax.Year - 1)

                    If oferta.Count > 0 Then
                        iAnoInicio = oferta.Min
                        ' With offerings, the start becomes the earliest offered year. The end
                        ' becomes the latest offered year only for deactivated courses; active
                        ' courses get 0.
                        iAnoFim = If(desactivado, oferta.Max(), 0)
                    End If

                    scripts += "UPDATE C_Curso SET AnoLectivoInicio = " & iAnoInicio & ", AnoLectivoFim = " & iAnoFim & ", ModifiedBy = 'INOVAR-TRUNCATURA', ModifiedOn = GETDATE() WHERE PK_Curso = " & cursoId & "; "
                Next

                If scripts <> "" Then ExecuteSQL(Basico, scripts, 0)

                ' Courses that neither loop touched, such as official ones or those without a
                ' distribution, get 0 in place of NULL. The {0} placeholder appears twice and
                ' receives the same column name each time.
                scripts = "UPDATE C_Curso SET {0} = 0 WHERE {0} IS NULL; "
                ExecuteSQL(Basico, String.Format(scripts, "AnoLectivoInicio"), 0)
                ExecuteSQL(Basico, String.Format(scripts, "AnoLectivoFim"), 0)

            End If

            ' Desactivado must be dropped only after cursoData has read it. This call runs whether
            ' or not the new columns were created.
            EliminaCampo("Desactivado", "C_Curso")

            ' These calls create subjects 340–347. The CEF curricula below reference those keys,
            ' so these calls must come first.
            CriaNovasDisciplinas(340, "Cidadania e Sociedade", "C.S.", "CS", 1)
            CriaNovasDisciplinas(341, "Geometria Descritiva", "G.D.", "GD", 1)
            CriaNovasDisciplinas(342, "Empreendorismo e Organização da Empresa", "E.O.E.", "EOE", 1)
            CriaNovasDisciplinas(343, "Integração Tecnológica", "I.T.", "IT", 1)
            CriaNovasDisciplinas(344, "Introdução à Multimédia", "I.M.", "IM", 1)
            CriaNovasDisciplinas(345, "Criação e Tratamento de Imagem e Som", "C.T.I.S.", "CTIS", 1)
            CriaNovasDisciplinas(346, "Concepção e Desenvolvimento de Produtos Multimédia", "C.D.P.M.", "CDPM", 1)
            CriaNovasDisciplinas(347, "Programação em Multimédia", "P.M.", "PM", 1)

            ' Curriculum rows for course 215 are added only when CriaCurriculosCEF returns True.
            If CriaCurriculosCEF("Tecnologias de Informação e Comunicação Multimédia", "Técnico/a de Multimédia", 1, 215, 23, 213307, 2, 0) Then

                ' Each course gets its own new list, and that list is passed to every
                ' CriaMatrizEDistribuicaoCurricular call made for that course.
                Dim ordem As New List(Of Double)

                'Criar as disciplinas deste curso
                CriaMatrizEDistribuicaoCurricular(215, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ordem)

                CriaMatrizEDistribuicaoCurricular(215, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, ordem)

                CriaMatrizEDistribuicaoCurricular(215, 341, 0, "Cientifica", "Ciências Aplicadas", 192, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 259, 0, "Cientifica", "Ciências Aplicadas", 96, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 65, 0, "Cientifica", "Ciências Aplicadas", 96, ordem)


                CriaMatrizEDistribuicaoCurricular(215, 344, 0, "Tecnológica", "Tecnologias Específicas", 210, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 345, 0, "Tecnológica", "Tecnologias Específicas", 360, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 347, 0, "Tecnológica", "Tecnologias Específicas", 360, ordem)
                CriaMatrizEDistribuicaoCurricular(215, 346, 0, "Tecnológica", "Tecnologias Específicas", 190, ordem)

            End If


            ' Course 216 follows the same pattern with a shorter set of subjects and hours.
            If CriaCurriculosCEF("Tecnologias de Informação e Comunicação Multimédia", "Técnico/a de Multimédia", 1, 216, 24, 213307, 2, 0) Then

                Dim ordem As New List(Of Double)

                'Criar as disciplinas deste curso
                CriaMatrizEDistribuicaoCurricular(216, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ordem)
                CriaMatrizEDistribuicaoCurricular(216, 340, 0, "Sociocultural", "Cidadania e Sociedade", 30, ordem)
                CriaMatrizEDistribuicaoCurricular(216, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ordem)
                CriaMatrizEDistribuicaoCurricular(216, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, ordem)

                CriaMatrizEDistribuicaoCurricular(216, 341, 0, "Cientifica", "Ciências Aplicadas", 90, ordem)
                CriaMatrizEDistribuicaoCurricular(216, 259, 0, "Cientifica", "Ciências Aplicadas", 90, ordem)

                CriaMatrizEDistribuicaoCurricular(216, 344, 0, "Tecnológica", "Tecnologias Específicas", 210, ordem)
                CriaMatrizEDistribuicaoCurricular(216, 345, 0, "Tecnológica", "Tecnologias Específicas", 360, ordem)
                CriaMatrizEDistribuicaoCurricular(216, 347, 0, "Tecnológica", "Tecnologias Específicas", 360, ordem)
                CriaMatrizEDistribuicaoCurricular(216, 346, 0, "Tecnológica", "Tecnologias Específicas", 190, ordem)


            End If


            ' Course 217 follows the same pattern. It adds subjects 342, 7 and 343 in place of the
            ' multimedia ones.
            If CriaCurriculosCEF("Tecnologias de Informação e Comunicação Multimédia", "Técnico/a de Multimédia", 1, 217, 25, 213307, 2, 0) Then

                Dim ordem As New List(Of Double)

                'Criar as disciplinas deste curso
                CriaMatrizEDistribuicaoCurricular(217, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, ordem)

                CriaMatrizEDistribuicaoCurricular(217, 340, 0, "Sociocultural", "Cidadania e Sociedade", 45, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 71, 0, "Sociocultural", "Cidadania e Sociedade", 45, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, ordem)

                CriaMatrizEDistribuicaoCurricular(217, 341, 0, "Cientifica", "Ciências Aplicadas", 45, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 259, 0, "Cientifica", "Ciências Aplicadas", 45, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 65, 0, "Cientifica", "Ciências Aplicadas", 90, ordem)

                CriaMatrizEDistribuicaoCurricular(217, 342, 0, "Tecnológica", "Tecnologias Específicas", 120, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 7, 0, "Tecnológica", "Tecnologias Específicas", 60, ordem)
                CriaMatrizEDistribuicaoCurricular(217, 343, 0, "Tecnológica", "Tecnologias Específicas", 60, ordem)


            End If

            'Verifica se existe o curso com código interno igual a 204 (Cursos Profissionais).
            '   No caso de acontecer a alteração referida anterior, ao criar a base de dados pela ELSIMDAL, o curso profissional fica nos oficiais.
            Dim Comando As String = "SELECT Pk_Curso, Pk_MatrizCurricular FROM C_Curso "
            ' The query finds matrices of the course with internal code 204 that already belong to
            ' option group 43.
            Comando += "JOIN C_MatrizCurricular ON Pk_Curso = Fk_Curso WHERE Codigo_Interno = 204 AND Fk_GrupoOpcaoDisciplinar = 43"
            Dim matrizData As DataTable = GetDataSet(Basico, Comando).Tables(0)

            ' The early return stops a rerun from adding a second set of group 43 matrices. When
            ' it is taken, the method returns True without touching courses 204–213.
            If matrizData.Rows.Count > 0 Then Return True

            'Caso este código seja igual a 204 é porque a SEGUPDAL ao ser actualizada realizou uma migração do antigo Cursos Técnológicos -> Profissionais.
            'Assim sendo, como nesta altura esta migração não existe a opção tem que ser a de actualizar os Cursos Técnológicos ou seja:
            '   (Actualmente os Cursos Profissionais => Foram consideras deprecated ou seja estão criados no sistema, mas os clientes não os podem gerir, 
            '      nem efectuar qualquer tipo de alteração na base de dados através dos scripts de actualização).

            'Inserir a alteração anterior. 
            Comando = "SELECT Pk_Curso FROM C_Curso "
            ' All courses with internal codes 204 through 213 get the same general-subject
            ' rebuild.
            Comando += "WHERE Codigo_Interno IN (204, 205, 206, 207, 208, 209, 210, 211, 212, 213)"
            Dim cursosData As DataTable = GetDataSet(Basico, Comando).Tables(0)

            For Each ano As DataRow In cursosData.Rows

                Dim cod As Integer = CType(ano(0), Integer)
                ' The existing matrices with Ordem above 9 are captured before new ones are
                ' inserted. Otherwise the new matrices (Ordem 10–13) would be caught by this query
                ' and renumbered too.
                Comando = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular WHERE Ordem > 9 AND FK_Curso = " & cod
                Dim matrizTemp As DataTable = GetDataSet(Basico, Comando).Tables(0)
                Dim ordem As Integer = 10

                ' Four new matrices are created for years 13 to 16, in group "Geral" with option
                ' group 43, at Ordem 10, 11, 12 and 13. Each gets a distribution built by
                ' CriaDistribuicaoSec.
                For tTurma As Integer = 13 To 16
                    Dim codMat As Integer = CriaMatrizSecundario(cod, tTurma, ordem, "Geral", 8, 43)
                    ordem += 1
                    CriaDistribuicaoSec(codMat, False, 9, 4, 4, 0)
                Next

                Comando = ""
                ' The matrices captured earlier are shifted past the new ones. If two existing
                ' matrices sat at 10 and 11, they move to 14 and 15.
                For Each mat As DataRow In matrizTemp.Rows
                    Dim codMat As Integer = CType(mat("Pk_MatrizCurricular"), Integer)
                    Comando += "UPDATE C_MatrizCurricular SET Ordem = " & ordem & " WHERE Pk_MatrizCurricular = " & codMat & "; "
                    ordem += 1
                Next
                ExecuteSQL(Basico, Comando, 0)

            Next


        Catch ex As Exception
            ' "2010.104" identifies this step in the error log.
            EscreveLogErro("2010.104", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <remarks> 
    '''  - Crinou-se o campo que referencia o nivel de ensino no momento da matricula/transferencia. 
    '''     Quando o parâmetro 'Utilizar sempre o ano de escolaridade no cálculo das turmas' estiver activo em vez do pk de ano, vai buscar-se o valor deste campo.
    ''' Foi igualmente criada a relação deste novo campo para a tabela dos níveis de ensino.
    ''' </remarks>  
    Private Function Actualiza_2011_08_09_12_13_00() As Boolean
        Try
            ' FK_AnoNaTurma is copied into FK_Nivel only for values 14, 15 and 16. Other
            ' enrolments keep their current FK_Nivel.
            ExecuteSQL(Basico, "UPDATE M_Matricula SET FK_Nivel = FK_AnoNaTurma WHERE Fk_AnoNaTurma IN (14, 15, 16)", 0)
        Catch ex As Exception
            EscreveLogErro("2010.105", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <remarks> 
    ''' Altera a correspondência das disciplinas de Área de Projecto e Desenvolvimento Pessoal e Social de nucleares para geral dos cursos profissionais.
    ''' </remarks> 
    Private Function Actualiza_2011_08_12_10_10_00() As Boolean
        Try

            Dim Comando As String = "select Pk_CorrespondenciaTipoDisciplina from C_Curso "
            Comando += "join C_MatrizCurricular on PK_Curso = FK_Curso "
            Comando += "join C_Disciplina on FK_Disciplina = PK_Disciplina "
            Comando += "join C_CorrespondenciaTipoDisciplinasSecundario on PK_MatrizCurricular = Fk_MatrizCurricular "
            ' The query selects type-9 correspondences for subjects 185 and 20 in the course whose
            ' internal code is 206.
            Comando += "where Fk_TipoDisciplina = 9 and Codigo_Interno = 206 and FK_Disciplina in (185, 20) "

            Dim data As DataTable = GetDataSet(Basico, Comando).Tables(0)

            Comando = ""
            For Each row As DataRow In data.Rows

                Dim pk As Integer = CType(row("Pk_CorrespondenciaTipoDisciplina"), Integer)
                ' Each matching correspondence is switched to type 8, one UPDATE per key, all
                ' within one batch.
                Comando += "UPDATE C_CorrespondenciaTipoDisciplinasSecundario SET Fk_TipoDisciplina = 8 WHERE Pk_CorrespondenciaTipoDisciplina = " & pk & "; "

            Next

            ExecuteSQL(Basico, Comando, 0)
        Catch ex As Exception
            EscreveLogErro("2010.106", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <remarks> 
    ''' - Trata o problema em que a 'Mobilidade Estudantil' ficou associada ao ensino básico. Necessita ser disponibilizada para TODOS os alunos do secundario
    ''' </remarks> 
    Private Function Actualiza_2011_08_24_11_30_00() As Boolean
        Try
            ' UPDATE … FROM with a join restricts the change to matrices of courses at level 3.
            ' Those matrices move from subject 24 to subject 36, and the audit columns are
            ' stamped.
            ExecuteSQL(Basico, "UPDATE C_MatrizCurricular SET FK_Disciplina = 36, ModifiedBy = 'INOVAR-TRUNCATURA', ModifiedOn = GETDATE() FROM C_MatrizCurricular JOIN C_Curso ON FK_Curso = PK_Curso WHERE FK_NivelEnsino = 3 AND FK_Disciplina = 24", 0)
        Catch ex As Exception
            EscreveLogErro("2010.107", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <remarks> 
    ''' - Desactiva a disciplina 'Oficina de Artes'. Esta incialmente tinha sido criada por erro...
    ''' </remarks> 
    Private Function Actualiza_2011_08_31_10_30_00() As Boolean
        Try
            ' Subject 339 is removed, and any matrix rows still pointing at it are redirected to
            ' subject 167.
            ExecuteSQL(Basico, "DELETE FROM C_Disciplina WHERE PK_Disciplina = 339", 0)
            ExecuteSQL(Basico, "UPDATE C_MatrizCurricular SET FK_Disciplina = 167 WHERE FK_Disciplina = 339", 0)
        Catch ex As Exception
            EscreveLogErro("2010.108", ex.Message)
            Return False
        End Try

        Return True
    End Function

#End Region

End Class
End Namespace
