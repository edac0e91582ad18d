' Runs the upgrade steps that add tables, columns and seed rows for course, module and class data,
' all through ExecuteSQL and GetDataSet on the same Efa connection helper. Actualiza_2010_01_01
' creates the base tables and then seeds two courses and their module matrix. Actualiza_2010_11_16
' adds two disciplines and their modules, reads their keys back and links them to courses.
' Actualizacao_2010_11_18 adds the Financiamento column to M_Turma. Each step first checks a
' condition (an existing row, the _VersaoBaseDados value or an existing column) before inserting,
' and GravaVersao writes a version row only while ListaErrosActualizacaoWeb is empty.
Imports InovarMais.Core
Imports i9.Utilities
Imports i9.Utilities.Xml
Imports ServiceStack.Common
Imports ServiceStack.OrmLite
Imports ServiceStack.Common.Extensions
Imports LorroTix.DAL
Imports LorroTix.SubSonicHelper.ConnString
Namespace LorroTix.DALEducacaoFormacaoAdultos

    Partial Class ActualizacaoService

        ''' <summary>
        ''' Runs its SQL only while M_Turma lacks Financiamento: the column check makes every later
        ''' run exit before any SQL. Once the ALTER succeeds the column exists, so if the following
        ''' UPDATE then fails, later runs still exit early and the UPDATE is not repeated.
        ''' </summary>
        Private Sub Actualizacao_2010_11_18()

            If VerificaExisteCampoTabela("M_Turma", "Financiamento") Then
                Exit Sub
            End If

            Try

                ' The column is added as nullable so the ALTER can run on a table that already has
                ' rows; those rows then get a value from the UPDATE below.
                Dim sql As String = "ALTER TABLE M_Turma ADD Financiamento BIT NULL"

                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                ' With no WHERE clause this sets 0 on every row present now, so existing classes
                ' read as 0 rather than NULL; rows inserted afterwards stay NULL unless their
                ' insert supplies a value.
                sql = "UPDATE M_Turma SET Financiamento = 0"

                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

            Catch ex As Exception

                ' Only the step name and the exception message are logged and nothing is rethrown,
                ' so the caller carries on as if the step had finished.
                EscreveLogErro("Adiciona coluna Financiamento turma", ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' Seeds the 'Aprender com Autonomia' and 'Portefólio Reflexivo de Aprendizagem'
        ''' disciplines with their modules and links them to courses given as literal keys. Unlike
        ''' the other steps it checks no existing rows, only the stored version value.
        ''' </summary>
        Private Sub Actualiza_2010_11_16()
            ' Any stored version of 2010008 or more skips the whole step, both disciplines
            ' included; below that value every run inserts again.
            If _VersaoBaseDados >= 2010008 Then
                Exit Sub
            End If
            Try

                Dim sql As String

                ' Niveis is written as a space-separated string of level numbers, '1 2 3' here,
                ' matching the Fk_Nivel values 1, 2 and 3 of the modules inserted next.
                sql = "INSERT INTO C_Disciplina (Designacao, Abreviatura, Niveis) VALUES ('Aprender com Autonomia', '(AA)', '1 2 3')"
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                Dim Disc_Pk As Integer

                ' The insert does not return the new key, so it is read back by Designacao; if
                ' several rows share that name Rows(0) takes whichever the query returns first,
                ' and if none is found the index throws and the Catch logs it.
                Disc_Pk = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Disciplina FROM C_Disciplina WHERE Designacao = 'Aprender com Autonomia'").Tables(0).Rows(0)(0)


                'insere modulos Nivel 1
                sql = "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (1, " & Disc_Pk & ", 'AA_B1_A', 13, 'Integração') "
                ' Each statement ends with a space so the three INSERTs join into one batch sent
                ' by a single ExecuteSQL call; Disc_Pk is an Integer and is concatenated as a bare
                ' number.
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (1, " & Disc_Pk & ", 'AA_B1_B', 13, 'Relacionamento Interpessoal') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (1, " & Disc_Pk & ", 'AA_B1_C', 14, 'Aprender a Aprender')"
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                'insere modulos Nivel 2
                sql = "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (2, " & Disc_Pk & ", 'AA_B2_A', 13, 'Integração') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (2, " & Disc_Pk & ", 'AA_B2_B', 13, 'Relacionamento Interpessoal') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (2, " & Disc_Pk & ", 'AA_B2_C', 14, 'Aprender a Aprender')"
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                'insere modulos Nivel 3
                sql = "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (3, " & Disc_Pk & ", 'AA_B3_A', 13, 'Integração') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (3, " & Disc_Pk & ", 'AA_B3_B', 13, 'Relacionamento Interpessoal') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (3, " & Disc_Pk & ", 'AA_B3_C', 14, 'Aprender a Aprender')"
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                'Relaciona os modulos com os cursos existentes neste momento

                'pk dos modulos Integração
                Dim ModInt_B1_A_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE CodigoDesignativo = 'AA_B1_A'").Tables(0).Rows(0)(0)
                ' The nine module keys are read back one query at a time by CodigoDesignativo,
                ' which differs across the nine codes inserted above (AA_B1_A to AA_B3_C); each
                ' variable is then used in the course links below.
                Dim ModInt_B1_B_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE CodigoDesignativo = 'AA_B1_B'").Tables(0).Rows(0)(0)
                Dim ModInt_B1_C_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE CodigoDesignativo = 'AA_B1_C'").Tables(0).Rows(0)(0)
                Dim ModInt_B2_A_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE CodigoDesignativo = 'AA_B2_A'").Tables(0).Rows(0)(0)
                Dim ModInt_B2_B_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE CodigoDesignativo = 'AA_B2_B'").Tables(0).Rows(0)(0)
                Dim ModInt_B2_C_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE CodigoDesignativo = 'AA_B2_C'").Tables(0).Rows(0)(0)
                Dim ModInt_B3_A_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE CodigoDesignativo = 'AA_B3_A'").Tables(0).Rows(0)(0)
                Dim ModInt_B3_B_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE CodigoDesignativo = 'AA_B3_B'").Tables(0).Rows(0)(0)
                Dim ModInt_B3_C_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE CodigoDesignativo = 'AA_B3_C'").Tables(0).Rows(0)(0)

                '1	B1		Aprender com Autonomia
                '2	B2		Aprender com Autonomia
                '3	B3		Aprender com Autonomia
                '4	B2+3 	Aprender com Autonomia
                '6	Externato Secundario (Alternativo)		Disciplinas extras - Aprender com Autonomia
                '7	Externato Secundario (Profissional)		Disciplinas extras - Aprender com Autonomia
                '8	Externato Secundario Ensino Recorrente		Disciplinas extras - Aprender com Autonomia
                '9	Externato Secundario Ensino Recorrente Sem CN-TIC		Disciplinas extras - Aprender com Autonomia
                '16	B1+2		Aprender com Autonomia
                '17	B1+2+3		Aprender com Autonomia

                sql = "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (1, " & ModInt_B1_A_Pk & ") "
                ' Each course gets the three modules of exactly one level: courses 1 and 2 get the
                ' B1 set, courses 3, 4, 16 and 17 the B2 set, and courses 6 to 9 the B3 set,
                ' giving 10 courses × 3 = 30 rows in one batch.
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (1, " & ModInt_B1_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (1, " & ModInt_B1_C_Pk & ") "

                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (2, " & ModInt_B1_A_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (2, " & ModInt_B1_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (2, " & ModInt_B1_C_Pk & ") "

                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (3, " & ModInt_B2_A_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (3, " & ModInt_B2_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (3, " & ModInt_B2_C_Pk & ") "

                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (4, " & ModInt_B2_A_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (4, " & ModInt_B2_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (4, " & ModInt_B2_C_Pk & ") "

                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (6, " & ModInt_B3_A_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (6, " & ModInt_B3_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (6, " & ModInt_B3_C_Pk & ") "

                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (7, " & ModInt_B3_A_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (7, " & ModInt_B3_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (7, " & ModInt_B3_C_Pk & ") "

                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (8, " & ModInt_B3_A_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (8, " & ModInt_B3_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (8, " & ModInt_B3_C_Pk & ") "

                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (9, " & ModInt_B3_A_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (9, " & ModInt_B3_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (9, " & ModInt_B3_C_Pk & ") "

                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (16, " & ModInt_B2_A_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (16, " & ModInt_B2_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (16, " & ModInt_B2_C_Pk & ") "

                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (17, " & ModInt_B2_A_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (17, " & ModInt_B2_B_Pk & ") "
                sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (17, " & ModInt_B2_C_Pk & ")"

                ' All 30 link rows go in one call; if ExecuteSQL throws here, control jumps to the
                ' Catch and the PRA discipline below is not created.
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                'Portefolio Reflexivo Aprendizagem
                sql = "INSERT INTO C_Disciplina (Designacao, Abreviatura, Niveis) VALUES ('Portefólio Reflexivo de Aprendizagem', '(PRA)', '4')"
                ' The second discipline is stored with Niveis '4', and its key is again read back
                ' by Designacao in the query that follows.
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                Dim Disc_Port_Aprend_Pk As Integer

                Disc_Port_Aprend_Pk = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Disciplina FROM C_Disciplina WHERE Designacao = 'Portefólio Reflexivo de Aprendizagem'").Tables(0).Rows(0)(0)

                ' Six level-4 modules are inserted that differ only in CargaHoraria (50, 85, 25,
                ' 70, 15, 65). All of them share CodigoDesignativo 'PRA' and the same Designacao,
                ' so neither value alone can tell them apart later.
                sql = "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & Disc_Port_Aprend_Pk & ", 'PRA', 50, 'Portefólio Reflexivo de Aprendizagem') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & Disc_Port_Aprend_Pk & ", 'PRA', 85, 'Portefólio Reflexivo de Aprendizagem') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & Disc_Port_Aprend_Pk & ", 'PRA', 25, 'Portefólio Reflexivo de Aprendizagem') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & Disc_Port_Aprend_Pk & ", 'PRA', 70, 'Portefólio Reflexivo de Aprendizagem') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & Disc_Port_Aprend_Pk & ", 'PRA', 15, 'Portefólio Reflexivo de Aprendizagem') "
                sql = sql & "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & Disc_Port_Aprend_Pk & ", 'PRA', 65, 'Portefólio Reflexivo de Aprendizagem') "

                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                'pk dos modulos Portefólio Reflexivo de Aprendizagem
                Dim ModPort_Aprend_50_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE Designacao = 'Portefólio Reflexivo de Aprendizagem' AND CargaHoraria = 50").Tables(0).Rows(0)(0)
                ' Because code and name are shared, each key is found by Designacao plus
                ' CargaHoraria. For example, the row with 85 hours is the one later linked to
                ' course 11. Each lookup singles out one row only while no two PRA modules have
                ' the same hour count.
                Dim ModPort_Aprend_85_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE Designacao = 'Portefólio Reflexivo de Aprendizagem' AND CargaHoraria = 85").Tables(0).Rows(0)(0)
                Dim ModPort_Aprend_25_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE Designacao = 'Portefólio Reflexivo de Aprendizagem' AND CargaHoraria = 25").Tables(0).Rows(0)(0)
                Dim ModPort_Aprend_70_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE Designacao = 'Portefólio Reflexivo de Aprendizagem' AND CargaHoraria = 70").Tables(0).Rows(0)(0)
                Dim ModPort_Aprend_15_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE Designacao = 'Portefólio Reflexivo de Aprendizagem' AND CargaHoraria = 15").Tables(0).Rows(0)(0)
                Dim ModPort_Aprend_65_Pk As Integer = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo FROM C_Modulo WHERE Designacao = 'Portefólio Reflexivo de Aprendizagem' AND CargaHoraria = 65").Tables(0).Rows(0)(0)

                '10	Externato Secundário Recorrente Flexível Oficios (Lavadeira) (1)		Portefolio reflexivo de aprendizagem 50horas
                '11	Externato Secundário Recorrente Flexível Oficios (Lavadeira) (2)		Portefolio reflexivo de aprendizagem 85horas
                '13	Secundario de Adultos Profissionalizante Tec de Reparação de Viaturas a Motor		Portefolio reflexivo de aprendizagem 25 horas
                '14	Secundario de Adultos Profissionalizante Tec de Mecanica de Refrigeração		Portefolio reflexivo de aprendizagem 70 horas
                '15	Secundario de Adultos Profissionalizante Tec de Mecanico Automovel		Portefolio reflexivo de aprendizagem 15 horas
                '16	Secundario de Adultos Profissionalizante Tec de Gestão de Equipamento Informatico		Portefolio reflexivo de aprendizagem 65 horas


                sql = "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (10, " & ModPort_Aprend_50_Pk & ") "
                ' Each course gets exactly one PRA variant, each sent as its own statement: course
                ' 10 gets 50 hours, 11 gets 85, 13 gets 25, 14 gets 70, 15 gets 15 and 16 gets 65.
                ' Course 16 thus ends with the three B2 modules from above plus the 65-hour PRA
                ' module.
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                sql = "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (11, " & ModPort_Aprend_85_Pk & ") "
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                sql = "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (13, " & ModPort_Aprend_25_Pk & ") "
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                sql = "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (14, " & ModPort_Aprend_70_Pk & ") "
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                sql = "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (15, " & ModPort_Aprend_15_Pk & ") "
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                sql = "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES (16, " & ModPort_Aprend_65_Pk & ") "
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

            Catch ex As Exception

                ' Statements that ran before the failing one are not undone in this method; only
                ' the message is logged, and the caller continues.
                EscreveLogErro("Cria Modulos Aprender Com Autunomia e PRA", ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' Creates the base tables through CriaTabela in a fixed order, the C_ tables first and
        ''' then the M_ and S_ tables, and seeds courses last. There is no Try here, so an exception
        ''' from CriaTabela or ActualizaCursos reaches the caller.
        ''' </summary>
        Private Sub Actualiza_2010_01_01()

            CriaTabela("C_Curso")
            CriaTabela("C_Disciplina")
            CriaTabela("C_Nivel")
            CriaTabela("C_Modulo")
            CriaTabela("C_MatrizModularCurso")
            CriaTabela("EFA_ConfiguracaoDiversos")
            CriaTabela("M_Turma")
            CriaTabela("M_Matricula")
            CriaTabela("M_ModuloUfcdTurma")
            CriaTabela("M_AccaoUfcd")
            CriaTabela("M_Docente")
            CriaTabela("M_ModuloTurma")
            CriaTabela("M_LinhaMatricula")
            CriaTabela("M_LinhaMatriculaUfcd")
            CriaTabela("M_ProfessorModulo")
            CriaTabela("M_ProfessorUfcd")
            CriaTabela("S_Ausencia")
            CriaTabela("S_Sumario")


            ' Runs after all tables have been created, since it reads C_Curso and writes to
            ' C_Curso and C_MatrizModularCurso.
            ActualizaCursos()

        End Sub

        ''' <summary>
        ''' Records a version string once per school. Repeated calls with the same string add nothing.
        ''' </summary>
        Private Sub GravaVersao(ByVal IDEscola As Integer, ByVal Versao As String)
            ' A step that logged an error is not recorded, so a later run tries it again.
            If ListaErrosActualizacaoWeb.Count > 0 Then Exit Sub

            ' The version text goes into the SQL as a literal with each single quote doubled, so a
            ' value such as x'y is sent as 'x''y' and stays one string; IDEscola is an Integer and
            ' goes in unquoted.
            Dim sql As String = "SELECT Versao FROM D_Versao WHERE FK_Escola = " & IDEscola & " AND Versao = '" & Replace(Versao, "'", "''") & "'"

            ' Duplicates are checked per school, so each school records the version once.
            If GetDataSet(SubsonicProviderHelpers.Efa, sql).Tables(0).Rows.Count > 0 Then
                Exit Sub
            End If

            ' The created and modified columns get the same server time from GETDATE() and the
            ' same fixed user string, since the row is new; the version text is escaped in the
            ' same way as in the lookup above.
            sql = "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & IDEscola & ", '" & Replace(Versao, "'", "''") & "', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA' )"

            ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

        End Sub

        ''' <summary>
        ''' Adds two courses and their module matrix at most once. Any existing C_Curso row named
        ''' 'B2 (Profissional)' makes the method exit before inserting anything.
        ''' </summary>
        Private Sub ActualizaCursos()

            Dim sql As String = ""

            sql = "SELECT * FROM C_Curso WHERE Designacao = 'B2 (Profissional)'"

            Dim dt As DataTable = GetDataSet(SubsonicProviderHelpers.Efa, sql).Tables(0)

            If dt.Rows.Count > 0 Then
                Exit Sub
            End If

            ' Both courses go in one batch with Profissional 1 and the same extra discipline name
            ' and hours; their new keys are not read back.
            sql = " INSERT INTO C_Curso (Designacao, Niveis, Profissional, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra) VALUES ('B2 (Profissional)', '2', 1, '0', 'Aprender Com Autonomia', '40')"
            sql = sql & " INSERT INTO C_Curso (Designacao, Niveis, Profissional, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra) VALUES ('B1+2 (Profissional)', '1 2', 1, '0', 'Aprender Com Autonomia', '40')"

            ExecuteSQL(SubsonicProviderHelpers.Efa, sql)


            ' The links use the literal course keys '17' and '18', so they attach to whichever
            ' courses hold those keys. The values are quoted strings that the database converts
            ' for the key columns. Course 17 gets modules 17 to 34, which is 18 rows.
            sql = "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '17')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '18')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '19')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '20')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '21')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '22')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '23')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '24')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '25')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '26')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '27')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '28')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '29')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '30')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '31')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '32')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '33')"
            sql = sql & "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('17', '34')"

            ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

            ' Course 18 gets every module from 1 to 34, which is 34 rows, in a second batch. If
            ' ExecuteSQL throws on the first batch, this one is not reached.
            sql = "INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '1')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '2')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '3')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '4')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '5')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '6')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '7')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '8')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '9')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '10')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '11')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '12')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '13')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '14')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '15')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '16')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '17')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '18')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '19')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '20')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '21')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '22')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '23')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '24')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '25')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '26')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '27')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '28')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '29')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '30')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '31')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '32')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '33')"
            sql = sql & " INSERT INTO C_MatrizModularCurso (Fk_Curso, Fk_Modulo) VALUES ('18', '34')"

            ' There is no Try in this method, so a failure in either batch propagates up through
            ' Actualiza_2010_01_01 unlogged.
            ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

        End Sub

    End Class

End Namespace
