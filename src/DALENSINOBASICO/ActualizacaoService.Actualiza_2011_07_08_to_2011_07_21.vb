' Applies four dated, one-off schema and reference-data upgrades to the Basico database. Each is a
' private function of ActualizacaoService that returns True on success, or logs its own error code
' and returns False. They work through the class's shared helpers: GetDataSet for reads,
' ExecuteSQL for writes, CriaCampo, EliminaCampo and CriaTabela for schema changes, and the Cria*
' builders for subjects and curricula. Several steps are guarded by existence checks, IS NULL
' filters or column checks so they can run again over a partly upgraded database. Steps run in
' order, and the first exception stops the method; the shown code opens no transaction, so earlier
' statements stay applied.
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.Text
Imports LorroTix.SubSonicHelper.ConnString
Imports ServiceStack.OrmLite
Imports System.Web

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Sets school 1 on unassigned curricular distributions of courses with Codigo_Interno 200 to
    ''' 213. Seeds three qualitative grade entries for teaching level 5 if none exist. Then gives
    ''' each matrix of those courses with Fk_Disciplina 11 an exam row and a subject-type row.
    ''' </summary>
    Private Function Actualiza_2011_07_08_16_15_00() As Boolean

        Try

            Dim sSQL As String
            ' Reads the ids first and updates them in a separate statement. The join restricts the
            ' update to distributions whose course code is in range and whose FK_Escola is still
            ' null.
            sSQL = "select PK_DistribuicaoCurricular "
            sSQL &= "from c_curso "
            sSQL &= "join C_MatrizCurricular on PK_Curso = FK_Curso "
            sSQL &= "join C_DistribuicaoCurricular on PK_MatrizCurricular = FK_MatrizCurricular "
            sSQL &= "where C_DistribuicaoCurricular.FK_Escola is null and Codigo_Interno between 200 and 213"

            Dim dtDistribuicao As List(Of Integer) = GetDataSet(SubsonicProviderHelpers.Basico, sSQL).Tables(0).Distinct("PK_DistribuicaoCurricular")

            ' Seeding the list with -1 keeps the IN clause valid when the query returns nothing.
            ' Ids 7 and 9 give "(-1,7,9)"; an empty list gives "(-1)".
            Dim sWhere As String = "(-1"
            For Each nIdDistribuicao As Integer In dtDistribuicao
                sWhere &= "," & nIdDistribuicao
            Next
            sWhere &= ")"

            ' Rows that already have a school were excluded by the select, so running this again
            ' changes nothing.
            sSQL = "UPDATE C_DistribuicaoCurricular SET FK_Escola = 1 WHERE PK_DistribuicaoCurricular IN " & sWhere
            ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

            sSQL = "SELECT * "
            sSQL &= "FROM D_TabelaAvaliacaoQuantitativaQualitativa "
            sSQL &= "JOIN D_AvaliacaoQualitativaNivelEnsino ON FK_TabelaAvaliacaoQuantitativaQualitativa = PK_TabelaAvaliacaoQuantitativaQualitativa "
            sSQL &= "WHERE Fk_NivelEnsino = 5 AND Fk_TipoAvaliacao = 5"

            Dim dtAvaliacao As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, sSQL).Tables(0)
            ' The whole seeding block runs only when no type-5 table entry is linked to level 5
            ' yet. This stops a rerun from adding a second set of NS, S and SB entries.
            If dtAvaliacao.Rows.Count = 0 Then
                ' NS is the only one of the three seeded values stored with NotaPositiva 0; S and
                ' SB are stored with 1.
                sSQL = "INSERT INTO D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, NotaPositiva) "
                sSQL &= "VALUES ('NS', 'Não Satisfaz', 5, 1, GETDATE(), 'INOVAR-TRUNCATURA', 0); "
                ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

                ' Each insert is followed straight away by this MAX query, so the key it reads is
                ' taken as the row just inserted. The link row below depends on reading it before
                ' the next insert.
                Dim sSQL2 As String = "SELECT MAX(Pk_TabelaAvaliacaoQuantitativaQualitativa) FROM D_TabelaAvaliacaoQuantitativaQualitativa"
                Dim nIdTabela As Integer = CType(GetDataSet(SubsonicProviderHelpers.Basico, sSQL2).Tables(0).Rows(0).Item(0), Integer)
                sSQL = "INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_TabelaAvaliacaoQuantitativaQualitativa, FK_NivelEnsino, CreatedOn, CreatedBy) "
                ' Links the new grade entry to teaching level 5, so the check above finds it on
                ' the next run.
                sSQL &= "VALUES (" & nIdTabela & ", 5, GETDATE(), 'INOVAR-TRUNCATURA')"
                ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

                ' Same insert-then-read-MAX-then-link pattern as for NS, this time for S.
                sSQL = "INSERT INTO D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, NotaPositiva) "
                sSQL &= "VALUES ('S', 'Satisfaz', 5, 1, GETDATE(), 'INOVAR-TRUNCATURA', 1); "
                ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

                nIdTabela = CType(GetDataSet(SubsonicProviderHelpers.Basico, sSQL2).Tables(0).Rows(0).Item(0), Integer)
                sSQL = "INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_TabelaAvaliacaoQuantitativaQualitativa, FK_NivelEnsino, CreatedOn, CreatedBy) "
                sSQL &= "VALUES (" & nIdTabela & ", 5, GETDATE(), 'INOVAR-TRUNCATURA')"
                ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

                ' Third and last seeded entry, SB, linked the same way.
                sSQL = "INSERT INTO D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, NotaPositiva) "
                sSQL &= "VALUES ('SB', 'Satisfaz Bem', 5, 1, GETDATE(), 'INOVAR-TRUNCATURA', 1); "
                ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

                nIdTabela = CType(GetDataSet(SubsonicProviderHelpers.Basico, sSQL2).Tables(0).Rows(0).Item(0), Integer)
                sSQL = "INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_TabelaAvaliacaoQuantitativaQualitativa, FK_NivelEnsino, CreatedOn, CreatedBy) "
                sSQL &= "VALUES (" & nIdTabela & ", 5, GETDATE(), 'INOVAR-TRUNCATURA')"
                ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)
            End If

            ' Broader than the cleanup in Actualiza_2011_07_21_10_10_00, which only covers
            ' Codigo_Interno 200 to 203. Here it is 200 to 213, limited to matrices with
            ' Fk_Disciplina 11.
            sSQL = "SELECT Pk_MatrizCurricular FROM C_Curso JOIN C_MatrizCurricular ON Fk_Curso = Pk_Curso WHERE Codigo_Interno BETWEEN 200 AND 213 AND Fk_Disciplina = 11"

            Dim dtMatriz As List(Of Integer) = GetDataSet(SubsonicProviderHelpers.Basico, sSQL).Tables(0).Distinct("Pk_MatrizCurricular")
            ' Cleared so the loop can build one batch of statements, two per matrix id.
            sSQL = ""
            For Each nIdMatriz As Integer In dtMatriz
                ' The IF NOT EXISTS guard inserts an exam row with TemExame 0 only when the matrix
                ' has none. Reruns add nothing, but rows that already exist are not changed.
                sSQL &= "IF NOT EXISTS(SELECT * FROM C_MatrizExame WHERE Fk_MatrizCurricular = " & nIdMatriz & ") INSERT INTO C_MatrizExame (Fk_MatrizCurricular, TemExame, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sSQL &= "VALUES (" & nIdMatriz & ", 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

                ' Adds the subject-type row with Fk_TipoDisciplina 3 under the same
                ' one-row-if-absent guard.
                sSQL &= "IF NOT EXISTS(SELECT * FROM C_CorrespondenciaTipoDisciplinasSecundario WHERE Fk_MatrizCurricular = " & nIdMatriz & ") INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sSQL &= "VALUES (" & nIdMatriz & ", 3, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Next
            ' Sends the whole batch in one call. For matrices 4 and 5 that is four guarded
            ' statements separated by semicolons.
            ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

        Catch ex As Exception
            ' Any failure in the steps above lands here. It is logged under this method's own
            ' code, and False tells the caller the step did not finish.
            EscreveLogErro("2010.091", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Moves exam grades out of M_LinhaMatriculaNotas.NotaExame into D_RegistoExames2_3Ciclo, drops
    ''' that column, then drops FK_Curriculo from the exam register.
    ''' </summary>
    Private Function Actualiza_2011_07_13_10_30_00() As Boolean

        Try
            If VerificaExisteCampoTabela("M_LinhaMatriculaNotas", "NotaExame") Then
                ' Copies one row per distinct year, student, subject, school and level for levels
                ' 3 and 4 of the school in fkEscola. Only grades from 1 to 5 are kept: a NotaExame
                ' of 4 is copied, while 0 or 6 is not. The LEFT JOIN with PK IS NULL skips
                ' combinations already registered.
                ExecuteSQL(SubsonicProviderHelpers.Basico, _
                "INSERT INTO D_RegistoExames2_3Ciclo " & _
                "(AlunoExterno, AnoLectivo, CreatedBy, CreatedOn, FK_Aluno, FK_Disciplina, FK_Escola, FK_NivelEnsino, FK_NotaExame) " & _
                "SELECT DISTINCT 0, T.AnoLectivo, 'INOVAR-TRUNCATURA', GETDATE(), M.FK_Aluno, MC.FK_Disciplina, C.FK_Escola, C.FK_NivelEnsino, CAST(NotaExame AS INT) " & _
                "FROM M_Matricula M " & _
                "JOIN M_LinhaMatricula ON PK_Matricula = FK_Matricula " & _
                "JOIN M_LinhaMatriculaNotas ON PK_LinhaMatricula = FK_LinhaMatricula " & _
                "JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno " & _
                "JOIN M_OfertaCurricular ON FK_OfertaCurricular = PK_OfertaCurricular " & _
                "JOIN C_MatrizCurricular MC ON FK_MatrizCurricular = PK_MatrizCurricular " & _
                "JOIN C_Curso C ON FK_Curso = PK_Curso " & _
                "JOIN M_Turma T ON M.FK_Turma = PK_Turma " & _
                "LEFT JOIN D_RegistoExames2_3Ciclo EX ON T.AnoLectivo = EX.AnoLectivo AND M.FK_Aluno = EX.FK_Aluno AND C.FK_Escola = EX.FK_Escola AND C.FK_NivelEnsino = EX.FK_NivelEnsino AND MC.FK_Disciplina = EX.FK_Disciplina " & _
                "WHERE CAST(NotaExame AS INT) > 0 AND CAST(NotaExame AS INT) < 6 AND PK_RegistoExames2_3Ciclo IS NULL AND C.FK_NivelEnsino IN (3, 4) AND C.FK_Escola = " & fkEscola, 60000)

                ' The drop has to come after the copy. Dropping first would lose the grades before
                ' they were moved.
                EliminaCampo("NotaExame", "M_LinhaMatriculaNotas")
            End If

            ' Runs whether or not the copy ran, so it is reached on every call that gets this far.
            EliminaCampo("FK_Curriculo", "D_RegistoExames2_3Ciclo")
        Catch ex As Exception
            EscreveLogErro("2010.092", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds three sets of columns: an active flag on curricular matrices, an extra integer on
    ''' enrolments, and file content plus file name on the log table.
    ''' </summary>
    Private Function Actualiza_2011_07_19_10_10_00() As Boolean

        Try
            ' The update on the next line needs this column. It fills only rows where the flag is
            ' NULL, so every existing matrix starts active, and values already set survive a
            ' rerun.
            CriaCampo("DisciplinaActiva", "C_MatrizCurricular", "BIT")
            ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE C_MatrizCurricular SET DisciplinaActiva = 1, ModifiedBy = 'INOVAR-TRUNCATURA', ModifiedOn = GETDATE() WHERE DisciplinaActiva IS NULL", 0)

            ' Only the column is added; no existing enrolment gets a value here.
            CriaCampo("IDMatriculaMISI", "M_Matricula", "INT")

            ' Stores file content as IMAGE, with its name in the 255-character column added next.
            CriaCampo("Ficheiro", "D_Log", "IMAGE")
            CriaCampo("NomeFicheiro", "D_Log", "VARCHAR(255)")
        Catch ex As Exception
            EscreveLogErro("2010.093", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds new subjects, creates M_LinhaMatriculaApagadaEA, and trims duplicate exam and
    ''' subject-type rows for matrices with Fk_Disciplina 11. It then builds four CEF curricula, 152
    ''' to 155, each with a fifteen-row matrix.
    ''' </summary>
    Private Function Actualiza_2011_07_21_10_10_00() As Boolean

        Try
            'Cursos novos DGEST
            CriaNovasDisciplinas(282, "Composição/ Análise Movimento", "C.A.Movi.", "CAM", 1)
            CriaNovasDisciplinas(283, "Criação Coreográfica", "C.Coreo.", "CC", 1)
            CriaNovasDisciplinas(284, "Dança Criativa", "D.Criativa", "DC", 1)
            CriaNovasDisciplinas(285, "Elementos de Produção", "E.Produção", "EP", 1)
            CriaNovasDisciplinas(286, "História da Dança", "H.Dança", "HD", 1)
            CriaNovasDisciplinas(297, "Oficina Coreográfica", "O.Coreo.", "OC", 1)
            CriaNovasDisciplinas(298, "Pas de Deux", "P.Deux", "PD", 1)
            CriaNovasDisciplinas(299, "Repertório Clássico", "R.Clássico", "RC", 1)
            CriaNovasDisciplinas(300, "Repertório Moderno", "R.Moderno", "RM", 1)
            CriaNovasDisciplinas(301, "Seminários (Dança de Carácter/Sapateado/Danças Históricas)", "Seminários", "S", 1)
            CriaNovasDisciplinas(302, "Técnica de Dança Clássica", "T.D.Clássica", "TDC", 1)
            CriaNovasDisciplinas(303, "Técnica de Dança Clássica + variações", "T.D.Cláss + var.", "TDC+V", 1)
            CriaNovasDisciplinas(304, "Técnica de Dança Moderna", "T.D.Moderna", "TDM", 1)
            CriaNovasDisciplinas(305, "Técnica de Dança Moderna + variações", "T.D.Mod. + var.", "TDM+V", 1)
            CriaNovasDisciplinas(306, "Técnicas de Dança Contemporânea", "T.D.Contemp.", "TDC", 1)
            CriaNovasDisciplinas(307, "2º Instrumento", "2ºInst", "2ºI", 1)
            CriaNovasDisciplinas(308, "3º Instrumento", "3ºInst", "3ºI", 1)
            CriaNovasDisciplinas(309, "Acompanhamento e Improvisão", "A.Imp.", "AI", 1)
            CriaNovasDisciplinas(310, "Acústica e Organologia", "A.Org.", "AO", 1)
            CriaNovasDisciplinas(311, "Acústica Musical", "A.Musical", "AM", 1)
            CriaNovasDisciplinas(312, "Análise e Técnicas de Composição", "A.T.Comp.", "ATC", 1)
            CriaNovasDisciplinas(313, "Canto", "Canto", "C", 1)
            CriaNovasDisciplinas(314, "Canto Gregoriano", "C.Greg.", "CG", 1)
            CriaNovasDisciplinas(315, "Conjuntos Vocais e/ou Instrumentais", "C.V.Instr.", "CVI", 1)
            CriaNovasDisciplinas(316, "Coro", "Coro", "Coro", 1)
            CriaNovasDisciplinas(317, "Educação Vocal", "E.Vocal", "EV", 1)
            CriaNovasDisciplinas(318, "História da Música", "H.Música", "HM", 1)
            CriaNovasDisciplinas(319, "Instrumento de Tecla", "T.Tecla", "IT", 1)
            CriaNovasDisciplinas(320, "Instrumento I", "I.I", "I.I", 1)
            CriaNovasDisciplinas(321, "Instrumento II", "I.II", "I.II", 1)
            CriaNovasDisciplinas(322, "Instrumento Principal", "I.Principal", "IP", 1)
            CriaNovasDisciplinas(323, "Introducão à Composição Livre", "I.Comp.", "IC", 1)
            CriaNovasDisciplinas(324, "Introdução às Técnicas de Composição", "I.T.Comp.", "ITC", 1)
            CriaNovasDisciplinas(325, "Laboratório de Composição", "L.Comp.", "LC", 1)
            CriaNovasDisciplinas(326, "Leitura de Partituras", "L.Partituras", "LP", 1)
            CriaNovasDisciplinas(327, "Modalidade", "Modalidade", "M", 1)
            CriaNovasDisciplinas(328, "Música de Câmara", "M.Câmara", "MCam", 1)
            CriaNovasDisciplinas(329, "Música de Câmara/Acompanhamento", "M.C./Acomp.", "MCA", 1)
            CriaNovasDisciplinas(330, "Música de Conjunto", "M.Conj.", "MConj", 1)
            CriaNovasDisciplinas(331, "Orquestra", "Orquestra", "Orq", 1)
            CriaNovasDisciplinas(332, "Prática ao Teclado", "P.Teclado", "PT", 1)
            CriaNovasDisciplinas(333, "Teclado", "Teclado", "T", 1)
            CriaNovasDisciplinas(334, "Técnica Vocal e Repertório", "T.V.Reper.", "TVR", 1)

            
            ' Creates the table by name through the shared helper, before the cleanup below.
            CriaTabela("M_LinhaMatriculaApagadaEA")

            'Limpeza C_MatrizExame e Classificacao
            Dim sSQL As String
            ' Only course codes 200 to 203 are cleaned, a narrower range than the one that seeded
            ' these rows in Actualiza_2011_07_08_16_15_00.
            sSQL = "select PK_MatrizCurricular "
            sSQL &= "from C_MatrizCurricular m "
            sSQL &= "join C_Curso on FK_Curso = PK_Curso "
            sSQL &= "where FK_Disciplina = 11 and Codigo_Interno between 200 and 203"

            ' Each matrix found is checked separately, with one query per table.
            Dim dt As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, sSQL).Tables(0)
            For Each row As DataRow In dt.Rows
                Dim nIdMatriz As Integer = row("PK_MatrizCurricular")
                ' SELECT * brings back every row for the matrix, so the count shows how many exam
                ' rows it has.
                sSQL = "SELECT * FROM C_MatrizExame WHERE Fk_MatrizCurricular = " & nIdMatriz
                Dim dt2 As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, sSQL).Tables(0)

                ' Read for the same matrix before any delete, so both tables are judged on their
                ' state at that moment.
                sSQL = "SELECT * FROM C_CorrespondenciaTipoDisciplinasSecundario WHERE Fk_MatrizCurricular = " & nIdMatriz
                Dim dt3 As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, sSQL).Tables(0)

                ' When there is not exactly one row, the first row returned is kept and the rest
                ' are deleted. Three rows lead to deleting the second and third; zero rows leave
                ' the loop with nothing to do. The query has no ORDER BY, so it does not fix which
                ' row comes first.
                If dt2.Rows.Count <> 1 Then
                    Dim i As Integer = 0
                    For Each row2 As DataRow In dt2.Rows
                        If i = 0 Then
                            i += 1
                        Else
                            ' Item(0) is the first column of the SELECT * result, and it is used
                            ' as the Pk_MatrizExame value of the row to delete.
                            ExecuteSQL(SubsonicProviderHelpers.Basico, "DELETE C_MatrizExame WHERE Pk_MatrizExame = " & row2.Item(0), 0)
                            i += 1
                        End If
                    Next
                End If

                ' Same keep-first rule for the subject-type correspondence rows of this matrix.
                If dt3.Rows.Count <> 1 Then
                    Dim i As Integer = 0
                    For Each row3 As DataRow In dt3.Rows
                        If i = 0 Then
                            i += 1
                        Else
                            ' Deletes by the first column of the row, compared with
                            ' Pk_CorrespondenciaTipoDisciplina.
                            ExecuteSQL(SubsonicProviderHelpers.Basico, "DELETE C_CorrespondenciaTipoDisciplinasSecundario WHERE Pk_CorrespondenciaTipoDisciplina = " & row3.Item(0), 0)
                            i += 1
                        End If
                    Next
                End If

            Next

            'Criação das disciplinas dos Desenho Assistido por Computador/Construção Civil para as espaços do CEF
            CriaNovasDisciplinas(335, "Desenho de Construção Civil e Informática", "D.C.C.I.", "DCCI", 1)
            ' These four subjects, 335 to 338, must exist before the matrix rows below refer to
            ' them in positions 12 to 15 of each curriculum.
            CriaNovasDisciplinas(336, "Desenho de Arquitectura", "D.A.", "DA", 1)
            CriaNovasDisciplinas(337, "Desenho de Especialidades", "D.E.", "DE", 1)
            CriaNovasDisciplinas(338, "Medições, Orçamentos e Preparação de Obra", "M.O.P.O.", "MOPO", 1)

            ' CEF (Espaços) - Para edição de notas
            ' Desenho Assistido por Computador/Construção Civil (Espaço III)
            CriaCurriculosCEFAntesVersao2010104("Desenho Assistido por Computador/Construção Civil", "Operador/a de CAD/Construção Civil", 20, 152, 14, 582303, 0)

            ' Matrix for curriculum 152, which is created on the line just above. The first
            ' argument ties each row to that curriculum, the second is its position from 1 to 15,
            ' and the third is the subject id.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 12, 335, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 13, 336, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 14, 337, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(152, 15, 338, "Tecnológica", "Tecnologias Específicas", 0, 150)

            ' Desenho Assistido por Computador/Construção Civil (Espaço IV)
            CriaCurriculosCEFAntesVersao2010104("Desenho Assistido por Computador/Construção Civil", "Operador/a de CAD/Construção Civil", 20, 153, 15, 582303, 0)

            ' Curriculum 153 uses the same subjects and groups as 152. Several rows carry
            ' different final values; for example, position 1 has 90 instead of 288.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 12, 335, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 13, 336, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 14, 337, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(153, 15, 338, "Tecnológica", "Tecnologias Específicas", 0, 150)

            ' Desenho Assistido por Computador/Construção Civil (Espaço V)
            CriaCurriculosCEFAntesVersao2010104("Desenho Assistido por Computador/Construção Civil", "Operador/a de CAD/Construção Civil", 20, 154, 16, 582303, 0)

            ' Curriculum 154 follows the same layout. It differs at position 11, shown next.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Position 11 uses subject 67 here and in curriculum 155, where 152 and 153 use
            ' subject 66.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 11, 67, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 12, 335, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 13, 336, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 14, 337, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(154, 15, 338, "Tecnológica", "Tecnologias Específicas", 0, 150)

            ' Desenho Assistido por Computador/Construção Civil (Espaço VI)
            CriaCurriculosCEFAntesVersao2010104("Desenho Assistido por Computador/Construção Civil", "Operador/a de CAD/Construção Civil", 20, 155, 17, 582303, 0)

            ' Curriculum 155 keeps the same subjects as 154, with its own final values on each
            ' row.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 11, 67, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 12, 335, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 13, 336, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 14, 337, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(155, 15, 338, "Tecnológica", "Tecnologias Específicas", 0, 150)


        Catch ex As Exception
            ' Errors from any step of this method, including the subject and curriculum builders,
            ' are logged under this code. Items already created remain in the database.
            EscreveLogErro("2010.094", ex.Message)
            Return False
        End Try

        Return True
    End Function

End Class
End Namespace
