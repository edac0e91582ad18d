' Applies a run of upgrades to the schema and data of the Basico database, one private Boolean
' function per change set. Each step combines helper calls (CriaTabela, CriaCampo, EliminaCampo,
' AlteraNomeCampoNaTabela) with raw SQL sent through ExecuteSQL, and reads rows back through
' GetDataSet when later statements depend on existing keys. Every step wraps its work in
' Try/Catch, logs its own error code with the exception message through EscreveLogErro, and
' returns False on failure or True on success. Some steps repeat safely because they check for
' existing rows, or because they act only when CriaCampo returns True.
Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    Private Function Actualiza_2011_05_24_18_50_00() As Boolean

        Try
            ' The table is created before the SQL batch below runs, and the batch shares the same
            ' Try block, so a failure here stops the whole step.
            CriaTabela("D_DisciplinasENEB")

            Dim sSql As String = ""

            ' In T-SQL, an IF with no BEGIN/END governs only the next statement, so this check
            ' covers the UPDATE alone. The same check is repeated before the INSERT.
            sSql = "IF NOT EXISTS(SELECT * FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_MatrizCurricular WHERE FK_Ano = 16 AND Codigo_Interno = 200 AND FK_Disciplina = 20) "
            sSql += "UPDATE C_MatrizCurricular SET CargaHorariaTotal = 12 "
            sSql += "FROM C_MatrizCurricular "
            sSql += "JOIN C_Curso ON FK_Curso = PK_Curso "
            sSql += "WHERE Codigo_Interno = 200 AND FK_Disciplina = 20 "

            ' This runs after the UPDATE but in the same batch, so it tests the same condition.
            ' The INSERT happens only while no course with Codigo_Interno 200 has a year-16
            ' distribution row for discipline 20.
            sSql += "IF NOT EXISTS(SELECT * FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_MatrizCurricular WHERE FK_Ano = 16 AND Codigo_Interno = 200 AND FK_Disciplina = 20) "
            sSql += "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, CargaHoraria) "
            ' Adds one distribution row per matching curriculum row: year 16, Ordem 3, evaluation
            ' type 2, CargaHoraria 4. The school is copied from the joined course, so a course
            ' with several matching curriculum rows gets one row for each.
            sSql += "SELECT pk_matrizcurricular, c.fk_escola, 16, 3, 2, GETDATE(), 'INOVAR-MIRETEC', 4 "
            sSql += "FROM C_MatrizCurricular "
            sSql += "JOIN C_Curso c ON FK_Curso = PK_Curso WHERE Codigo_Interno = 200 AND FK_Disciplina = 20"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)
        Catch ex As Exception

            ' Each step has its own code in the 2010.080–2010.090 sequence, so a log entry
            ' identifies which upgrade failed.
            EscreveLogErro("2010.080", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_05_27_19_00_00() As Boolean

        Try

            CriaTabela("A_SumarioApoioIndividual")

            CriaTabela("A_SumarioFaltaApoioIndividual")

            ' The column is added before the renames below, which act on the same
            ' A_CategoriasDificuldades table.
            CriaCampo("Fk_Curso", "A_CategoriasDificuldades", "INT")

            AlteraNomeCampoNaTabela("A_CategoriasDificuldades", "Fk_MatrizCurricular", "Fk_Disciplina")

            AlteraNomeCampoNaTabela("A_FichaApoio", "Fk_MatrizCurricular", "Fk_Disciplina")


        Catch ex As Exception

            EscreveLogErro("2010.081", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_05_31_12_20_00() As Boolean
        Try

            ' The footer text is written only when CriaCampo returns True. Otherwise the existing
            ' D_Configuracao value is left as it is.
            If CriaCampo("TextoRodapeBoletimMatriculas", "D_Configuracao", "VARCHAR(8000)") Then


                ' vbCrLf puts a line break inside the stored text. The WHERE on fkEscola limits
                ' the update to the configuration row of the current school.
                Dim sSql As String = "UPDATE D_Configuracao SET TextoRodapeBoletimMatriculas = '1 fotografia (passe escolar), fotocópias actualizadas do Boletim de Saúde, do Bilhete de Identidade ou Cartão de Cidadão, do cartão de Segurança Social, ADSE, NIF do encarregado de educação e do aluno. " & vbCrLf & "Entregar ao(a) Director de Turma.' WHERE FK_Escola = " & fkEscola

                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

            End If

        Catch ex As Exception

            EscreveLogErro("2010.082", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_06_01_15_40_00() As Boolean

        Try

            CriaTabela("M_LinhaMatriculaNotasSecundario")

            ' Two statements are sent in one batch, separated by ';'. The inner joins down to
            ' M_OfertaProfessor mean that only hours of 0 on curriculum entries with a
            ' teacher-assigned offering are raised to 1.
            Dim sSql As String = "update C_DistribuicaoCurricular set CargaHoraria = 1, ModifiedOn = GETDATE() "
            sSql &= "from C_DistribuicaoCurricular dc "
            sSql &= "join C_MatrizCurricular on dc.FK_MatrizCurricular = PK_MatrizCurricular "
            sSql &= "join M_OfertaCurricular oc on PK_MatrizCurricular = oc.FK_MatrizCurricular "
            sSql &= "join M_OfertaTurno on PK_OfertaCurricular = FK_OfertaCurricular "
            sSql &= "join M_OfertaProfessor on PK_OfertaTurno=FK_OfertaTurno "
            sSql &= "where CargaHoraria = 0; "
            sSql &= "update M_OfertaCurricular set CargaHorariaSemanal = 1, ModifiedOn = GETDATE() "
            sSql &= "from M_OfertaCurricular "
            sSql &= "join M_OfertaTurno on PK_OfertaCurricular = FK_OfertaCurricular "
            sSql &= "join M_OfertaProfessor on PK_OfertaTurno = FK_OfertaTurno "
            sSql &= "where CargaHorariaSemanal = 0"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

            ' Sorting by course and then by distribution key makes the first row of each course
            ' its lowest-keyed distribution row. That row is kept and later rows are marked for
            ' deletion.
            sSql = "SELECT PK_Curso, PK_DistribuicaoCurricular FROM C_Curso "
            sSql &= "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso "
            sSql &= "JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_MatrizCurricular "
            sSql &= "WHERE FK_Ano = 16 And Codigo_Interno = 200 And FK_Disciplina = 20 "
            sSql &= "order by PK_Curso, PK_DistribuicaoCurricular "

            Dim dt As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql).Tables(0)

            ' Holds the course of the current group. It starts at 0, so the first row opens a new
            ' group unless its course key is 0.
            Dim fkCurso As Integer = 0

            ' The list is seeded with -1 and later loses its trailing ", ", so it is never empty.
            ' With no duplicates it becomes "(-1)". With rows (course 5, dc 10), (5, 11) and (7,
            ' 12), it becomes "(-1, 11)".
            Dim sSqlWhere As String = "(-1, "

            For Each r As DataRow In dt.Rows

                Dim fkCursoLinha As Integer = CInt(r.Item("PK_Curso"))

                Dim fkDC As Integer = CInt(r.Item("PK_DistribuicaoCurricular"))

                ' A change of course starts a new group and keeps that row. Any further row of the
                ' same course is a duplicate whose key is collected.
                If Not fkCursoLinha = fkCurso Then

                    fkCurso = fkCursoLinha

                Else

                    sSqlWhere &= fkDC & ", "

                End If

            Next

            sSql = "delete from c_distribuicaocurricular where pk_distribuicaocurricular in " & sSqlWhere.Remove(sSqlWhere.Length - 2, 2) & ")"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

            ' The left joins keep offerings that have no enrolment lines or no grade rows. M_Turma
            ' is inner-joined, and the ordering groups rows by class, then offering, then shift.
            sSql = "select FK_Turma, PK_OfertaCurricular, PK_OfertaTurno, PK_LinhaMatricula, PK_LinhaMatriculaNota "
            sSql &= "from C_Curso "
            sSql &= "join C_MatrizCurricular on PK_Curso = FK_Curso "
            sSql &= "join M_OfertaCurricular on PK_MatrizCurricular = FK_MatrizCurricular "
            sSql &= "join M_OfertaTurno on PK_OfertaCurricular = FK_OfertaCurricular "
            sSql &= "left join M_LinhaMatricula on PK_OfertaTurno = FK_OfertaTurno "
            sSql &= "join M_Turma on FK_Turma = PK_Turma "
            sSql &= "left join M_LinhaMatriculaNotas on PK_LinhaMatricula = FK_LinhaMatricula "
            sSql &= "where FK_Disciplina = 20 And Codigo_Interno = 200 And FK_Ano = 16 "
            sSql &= "order by FK_Turma, PK_OfertaCurricular, PK_OfertaTurno "

            dt = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql).Tables(0)

            Dim fkOfertaTurno As Integer = 0
            Dim fkOfertaCurricular As Integer = 0
            Dim fkTurma As Integer = 0

            Dim sSqlWhereOfertaTurno As String = "(-1, "
            Dim sSqlWhereOfertaCurricular As String = "(-1, "
            Dim sSqlWhereLinhaMatricula As String = "(-1, "
            Dim sSqlWhereLinhaMatriculaNota As String = "(-1, "

            For Each r As DataRow In dt.Rows

                Dim fkTurmaLinha As Integer = CInt(r.Item("FK_Turma"))

                Dim fkOfertaTurnoLinha As Integer = CInt(r.Item("PK_OfertaTurno"))

                Dim fkOfertaCurricularLinha As Integer = CInt(r.Item("PK_OfertaCurricular"))

                ' A missing enrolment line or grade row arrives as DBNull from the left joins and
                ' is turned into 0. That 0 is then appended to the IN list like any other key.
                Dim fkLinhaMatricula As Integer = If(r.Item("PK_LinhaMatricula") IsNot DBNull.Value, CInt(r.Item("PK_LinhaMatricula")), 0)

                Dim fkLinhaMatriculaNota As Integer = If(r.Item("PK_LinhaMatriculaNota") IsNot DBNull.Value, CInt(r.Item("PK_LinhaMatriculaNota")), 0)

                ' The first row of each class sets the offering and shift that will be kept for
                ' that class.
                If Not fkTurma = fkTurmaLinha Then

                    fkTurma = fkTurmaLinha
                    fkOfertaCurricular = fkOfertaCurricularLinha
                    fkOfertaTurno = fkOfertaTurnoLinha

                Else

                    ' Rows that repeat the kept offering and shift are skipped, because the grade
                    ' joins can return several rows for one shift. Any other offering or shift in
                    ' the same class is treated as a duplicate, and its keys are queued for
                    ' deletion.
                    If fkTurma = fkTurmaLinha And fkOfertaTurno = fkOfertaTurnoLinha And fkOfertaCurricular = fkOfertaCurricularLinha Then
                        Continue For
                    End If

                    sSqlWhereOfertaTurno &= fkOfertaTurnoLinha & ", "
                    sSqlWhereOfertaCurricular &= fkOfertaCurricularLinha & ", "
                    sSqlWhereLinhaMatricula &= fkLinhaMatricula & ", "
                    sSqlWhereLinhaMatriculaNota &= fkLinhaMatriculaNota & ", "

                End If

            Next

            'Remove ofertas duplicadas
            sSql = "delete from m_ofertaturno where PK_OfertaTurno in " & sSqlWhereOfertaTurno.Remove(sSqlWhereOfertaTurno.Length - 2, 2) & ")"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

            sSql = "delete from m_ofertacurricular where PK_OfertaCurricular in " & sSqlWhereOfertaCurricular.Remove(sSqlWhereOfertaCurricular.Length - 2, 2) & ")"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

            sSql = "delete from M_LinhaMatricula where PK_LinhaMatricula in " & sSqlWhereLinhaMatricula.Remove(sSqlWhereLinhaMatricula.Length - 2, 2) & ")"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

            sSql = "delete from M_LinhaMatriculaNotas where PK_LinhaMatriculaNota in " & sSqlWhereLinhaMatriculaNota.Remove(sSqlWhereLinhaMatriculaNota.Length - 2, 2) & ")"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

        Catch ex As Exception

            EscreveLogErro("2010.083", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_06_03_15_10_00() As Boolean

        Try

            Dim sSql As String

            ' One batch removes discipline 78 and everything hanging off it. Enrolment lines,
            ' shifts and offerings are deleted before C_MatrizCurricular because each of those
            ' deletes finds its rows by joining through the curriculum rows, which must still
            ' exist.
            sSql = "DELETE FROM C_Disciplina WHERE PK_Disciplina = 78; "

            sSql &= "DELETE C_DistribuicaoCurricular "
            sSql &= "FROM C_DistribuicaoCurricular "
            sSql &= "JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular "
            sSql &= "WHERE FK_Disciplina = 78; "

            sSql &= "DELETE M_LinhaMatricula "
            sSql &= "FROM M_LinhaMatricula "
            sSql &= "JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno "
            sSql &= "JOIN M_OfertaCurricular ON FK_OfertaCurricular = PK_OfertaCurricular "
            sSql &= "JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular "
            sSql &= "WHERE FK_Disciplina = 78; "

            sSql &= "DELETE M_OfertaTurno "
            sSql &= "FROM M_OfertaTurno "
            sSql &= "JOIN M_OfertaCurricular ON FK_OfertaCurricular = PK_OfertaCurricular "
            sSql &= "JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular "
            sSql &= "WHERE FK_Disciplina = 78; "

            sSql &= "DELETE M_OfertaCurricular "
            sSql &= "FROM M_OfertaCurricular "
            sSql &= "JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular "
            sSql &= "WHERE FK_Disciplina = 78; "

            sSql &= "DELETE FROM C_MatrizCurricular WHERE FK_Disciplina = 78"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

            ' With no WHERE, REPLACE runs on every course. Names without the misspelling keep
            ' their text, but every row still gets ModifiedBy and ModifiedOn stamped.
            sSql = "UPDATE C_Curso SET Nome = REPLACE(Nome, 'Serrelharia', 'Serralharia'), ModifiedBy = 'INOVAR-MIRETEC', ModifiedOn = GETDATE()"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

        Catch ex As Exception

            EscreveLogErro("2010.084", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_06_03_19_30_00() As Boolean

        Try

            ' Drops the per-term justified and unjustified absence counts from the grade-line
            ' table, two columns for each of the three terms.
            EliminaCampo("FaltasJustificadas1Periodo", "M_LinhaMatriculaNotas")
            EliminaCampo("FaltasInjustificadas1Periodo", "M_LinhaMatriculaNotas")

            EliminaCampo("FaltasJustificadas2Periodo", "M_LinhaMatriculaNotas")
            EliminaCampo("FaltasInjustificadas2Periodo", "M_LinhaMatriculaNotas")

            EliminaCampo("FaltasJustificadas3Periodo", "M_LinhaMatriculaNotas")
            EliminaCampo("FaltasInjustificadas3Periodo", "M_LinhaMatriculaNotas")

        Catch ex As Exception

            EscreveLogErro("2010.085", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_06_15_15_00_00() As Boolean

        Try

            CriaCampo("Observacao1Periodo", "M_Turma", "VARCHAR(255)")

            CriaCampo("Observacao2Periodo", "M_Turma", "VARCHAR(255)")

            CriaCampo("Observacao3Periodo", "M_Turma", "VARCHAR(255)")

            ' The LEFT JOIN with IS NULL picks only type-2 scale entries that have no row in
            ' D_AvaliacaoQualitativaNivelEnsino at all, and links them to level 5. Once inserted
            ' they match the join, so running this again adds nothing.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_NivelEnsino, FK_TabelaAvaliacaoQuantitativaQualitativa, CreatedOn, CreatedBy) SELECT 5, PK_TabelaAvaliacaoQuantitativaQualitativa, GETDATE(), 'INOVAR-MIRETEC' FROM D_TabelaAvaliacaoQuantitativaQualitativa LEFT JOIN D_AvaliacaoQualitativaNivelEnsino ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_TabelaAvaliacaoQuantitativaQualitativa WHERE FK_TipoAvaliacao = 2 AND PK_AvaliacaoQualitativaNivelEnsino IS NULL", 0)

        Catch ex As Exception

            EscreveLogErro("2010.086", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_06_29_14_40_00() As Boolean

        Try

            CriaCampo("TransitaExtenso", "M_Matricula", "VARCHAR(100)")

        Catch ex As Exception

            EscreveLogErro("2010.087", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_06_29_20_20_00() As Boolean

        Try

            ' The statements are joined only by spaces, which T-SQL accepts as separate statements
            ' in one batch. Discipline 184 is moved to 168 in every referencing table before its
            ' own row is deleted.
            Dim sSql As String = "UPDATE C_MatrizCurricular SET FK_Disciplina = 168 WHERE FK_Disciplina = 184 " & _
                                "UPDATE P_ProfessorSumario SET FK_Disciplina = 168 WHERE FK_Disciplina = 184 "

            ' M_MatriculaFalta is updated only when it has an FK_Disciplina column, since the
            ' UPDATE would fail on that column otherwise.
            If VerificaExisteCampoTabela("M_MatriculaFalta", "FK_Disciplina") Then

                sSql &= "UPDATE M_MatriculaFalta SET FK_Disciplina = 168 WHERE FK_Disciplina = 184 "

            End If

            sSql &= "DELETE FROM C_Disciplina WHERE PK_Disciplina = 184"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

            ' The migration runs only when CriaCampo returns True. Each row is linked to the
            ' enrolment with the same student and class. The old FK_Turma and FK_Aluno columns are
            ' dropped only after the UPDATE, because the join reads them.
            If CriaCampo("FK_Matricula", "M_MatriculaAlunoCEFECT", "INT") Then

                sSql = "UPDATE M_MatriculaAlunoCEFECT SET FK_Matricula = PK_Matricula, ModifiedBy = 'INOVAR-MIRETEC', ModifiedOn = GETDATE() " & _
                "FROM M_Matricula M JOIN M_MatriculaAlunoCEFECT ME ON M.FK_Aluno = ME.FK_Aluno AND M.FK_Turma = ME.FK_Turma"

                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

                EliminaCampo("FK_Turma", "M_MatriculaAlunoCEFECT")

                EliminaCampo("FK_Aluno", "M_MatriculaAlunoCEFECT")

            End If

            ' The same migration as for M_MatriculaAlunoCEFECT, applied to M_MatriculaAlunoPAF.
            If CriaCampo("FK_Matricula", "M_MatriculaAlunoPAF", "INT") Then

                sSql = "UPDATE M_MatriculaAlunoPAF SET FK_Matricula = PK_Matricula, ModifiedBy = 'INOVAR-MIRETEC', ModifiedOn = GETDATE() " & _
                "FROM M_Matricula M JOIN M_MatriculaAlunoPAF ME ON M.FK_Aluno = ME.FK_Aluno AND M.FK_Turma = ME.FK_Turma"

                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

                EliminaCampo("FK_Turma", "M_MatriculaAlunoPAF")

                EliminaCampo("FK_Aluno", "M_MatriculaAlunoPAF")

            End If

            ' Seven qualification detail columns are dropped, and a single DataConclusao date
            ' column is added after them.
            EliminaCampo("MCD", "M_Habilitacao")
            EliminaCampo("MediaCurso", "M_Habilitacao")
            EliminaCampo("DataCartaCurso", "M_Habilitacao")
            EliminaCampo("MediaAcessoES", "M_Habilitacao")
            EliminaCampo("TermoLivro", "M_Habilitacao")
            EliminaCampo("TermoFolha", "M_Habilitacao")
            EliminaCampo("AnoLectivoConclusao", "M_Habilitacao")

            CriaCampo("DataConclusao", "M_Habilitacao", "DATETIME")

        Catch ex As Exception

            EscreveLogErro("2010.088", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_07_04_10_30_00() As Boolean

        Try

            ' Corrects a misspelled category value, so rows saved with the wrong spelling match
            ' 'Específica'.
            Dim sSql As String = "UPDATE C_MatrizCurricular SET Categoria = 'Específica' WHERE Categoria = 'Esécífica'"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

            ' Discipline 281 is created before the UPDATE below points curriculum rows at it.
            CriaNovasDisciplinas(281, "Área de Expressão/Comunicação", "A.E./C.", "AE/C", 1)

            ' Only curriculum rows for discipline 166 in courses with FK_NivelEnsino 1 and
            ' CurriculoAcores = 1 are moved to the new discipline.
            sSql = "UPDATE C_MatrizCurricular SET FK_Disciplina = 281, ModifiedBy = 'INOVAR-MIRETEC', ModifiedOn = GETDATE() " & _
            "FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso WHERE FK_Disciplina = 166 AND FK_NivelEnsino = 1 AND CurriculoAcores = 1"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

        Catch ex As Exception

            EscreveLogErro("2010.089", ex.Message)

            Return False

        End Try

        Return True

    End Function

    Private Function Actualiza_2011_07_07_11_30_00() As Boolean

        Try

            Dim sSql As String = "SELECT * FROM C_Curso JOIN C_MatrizCurricular ON Pk_Curso = Fk_Curso WHERE Codigo_Interno = 200 AND Fk_Disciplina = 11"

            Dim dt As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql).Tables(0)

            ' If a course with Codigo_Interno 200 already has discipline 11, the step is treated
            ' as done and nothing is inserted for any of the four courses.
            If dt.Rows.Count > 0 Then
                Return True
            Else
                sSql = "SELECT Pk_Curso, Codigo_Interno FROM C_Curso WHERE Codigo_Interno IN (200, 201, 202, 203) "

                Dim dtCursos As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql).Tables(0)

                For Each rCurso In dtCursos.Rows
                    Dim fkCurso As Integer = CInt(rCurso("Pk_Curso"))
                    Dim CodigoInterno As Integer = CInt(rCurso("Codigo_Interno"))
                    Dim Ordem As Integer = 0
                    ' Each course code gets its own position in the curriculum: 200→48, 201→45,
                    ' 202→60, 203→46. The query filters on these four codes, so the 0 default is
                    ' never used.
                    Select Case CodigoInterno
                        Case 200
                            Ordem = 48
                        Case 201
                            Ordem = 45
                        Case 202
                            Ordem = 60
                        Case 203
                            Ordem = 46
                    End Select
                    ' Adds discipline 11 as a 'Específica' entry with total hours 1. The last
                    ' value, 0, keeps it off the grade sheet (MostraDisciplinaNaPauta).
                    sSql = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, "
                    sSql &= "CreatedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, MostraDisciplinaNaPauta) VALUES "
                    sSql &= "(" & fkCurso & ", " & Ordem & ", 11, 'Específica', '', GETDATE(), 'INOVAR-MIRETEC', 0, 1, 0) "

                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

                    ' The highest key in the table is taken as the id of the row just inserted,
                    ' and the distribution row below is attached to it.
                    sSql = "SELECT MAX(Pk_MatrizCurricular) FROM C_MatrizCurricular"

                    Dim fkMC As Integer = CInt(GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql).Tables(0).Rows(0).Item(0))

                    sSql = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, "
                    sSql &= "FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, CargaHoraria) VALUES "
                    ' Gives the new curriculum entry one distribution row for year 14, with Ordem
                    ' 1, evaluation type 5 and CargaHoraria 1.
                    sSql &= "(" & fkMC & ", 14, 1, 5, GETDATE(), 'INOVAR-MIRETEC', 1)"

                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)

                Next

            End If

        Catch ex As Exception

            EscreveLogErro("2010.090", ex.Message)

            Return False

        End Try

        Return True

    End Function

End Class
End Namespace
