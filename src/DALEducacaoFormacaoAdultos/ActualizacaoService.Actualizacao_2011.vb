' Schema and data migrations for the adult-education database. Each Private Sub runs one step
' against the Efa connection, and some steps also read the Misi or Ident connections. Most steps
' first check whether their column, table or type change is already there, so running a step again
' does nothing. Each step catches its own exceptions and passes the message to EscreveLogErro, so
' a failed step is logged and not rethrown. Actualizacao_2011_04_15 reads and fills
' M_Turma.Fk_Escola, which Actualizacao_2011_04_07 adds, and adds the CodigoInterno values that
' Actualizacao_2011_10_12's siblings rely on.
Imports Newtonsoft.Json
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.DALEducacaoFormacaoAdultos
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALEducacaoFormacaoAdultos
    Partial Class ActualizacaoService

        Private Sub Actualizacao_2011_10_13()
            Try
                ' The backfill runs only in the call that adds CargaHoraria, so a later run never
                ' overwrites hours edited afterwards. The table drops below run on every call.
                If Not VerificaExisteCampoTabela("M_ModuloUfcdTurma", "CargaHoraria") Then
                    ExecuteSQL(SubsonicProviderHelpers.Efa, "ALTER TABLE M_ModuloUfcdTurma ADD CargaHoraria INT")

                    Dim dtt = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT * FROM M_ModuloUfcdTurma").Tables(0)
                    ' The Fk_Modulo values in use feed the IN list. Course hours are looked up
                    ' only for modules that a turma actually references.
                    Dim cols = dtt.Distinct(Of Integer)("Fk_Modulo")

                    ' Hours are read from the Misi connection and written to Efa, with
                    ' PK_Curso_UFCD matched to FK_Modulo. For example, a row with PK_Curso_UFCD 12
                    ' and CargaHorariaUnidade 25 adds "UPDATE M_ModuloUfcdTurma SET CargaHoraria =
                    ' 25 WHERE FK_Modulo = 12; " to the batch.
                    Dim dt = GetDataSet(SubsonicProviderHelpers.Misi, "SELECT PK_Curso_UFCD, CargaHorariaUnidade FROM Cursos_UFCD WHERE PK_Curso_UFCD IN " + BuildIN(cols, "")).Tables(0)
                    Dim sql = ""
                    For Each dr As DataRow In dt.Rows
                        Dim idm As Integer = dr("PK_Curso_UFCD")
                        Dim ch As Integer = dr("CargaHorariaUnidade")
                        sql += "UPDATE M_ModuloUfcdTurma SET CargaHoraria = " & ch & " WHERE FK_Modulo = " & idm & "; "
                    Next

                    ' The UPDATEs are collected into one batch and sent in a single call. An empty
                    ' result sends nothing.
                    If sql <> "" Then
                        ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
                    End If
                End If


                'Apagar tabelas temporarias que ficaram no tool das materias
                If VerificaExisteTabela("C_Modulos_AprenderComAutonomia") Then
                    ExecuteSQL(SubsonicProviderHelpers.Efa, "DROP TABLE C_Modulos_AprenderComAutonomia")
                End If

                If VerificaExisteTabela("M_LinhaMatriculaAprenderComAutonomia") Then
                    ExecuteSQL(SubsonicProviderHelpers.Efa, "DROP TABLE M_LinhaMatriculaAprenderComAutonomia")
                End If

                If VerificaExisteTabela("M_ModuloTurma_AprenderComAutonomia") Then
                    ExecuteSQL(SubsonicProviderHelpers.Efa, "DROP TABLE M_ModuloTurma_AprenderComAutonomia")
                End If

                If VerificaExisteTabela("M_ProfessorModulo_AprenderComAutonomia") Then
                    ExecuteSQL(SubsonicProviderHelpers.Efa, "DROP TABLE M_ProfessorModulo_AprenderComAutonomia")
                End If

            Catch ex As Exception
                EscreveLogErro("2010.028", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2011_10_12()
            Try
                Dim sql As String = "SELECT PK_Disciplina FROM C_Disciplina WHERE Abreviatura = '(CLC)'"

                Dim dt = GetDataSet(SubsonicProviderHelpers.Efa, sql).Tables(0)

                ' With no discipline abbreviated '(CLC)', there is nothing to attach the new
                ' modules to, so the step ends without inserting anything.
                If dt.Rows.Count = 0 Then Exit Sub

                Dim pkCLC As Integer = dt.Rows(0)(0)

                'Vamos ver se ainda não existe
                sql = "SELECT * FROM C_Modulo WHERE CodigoDesignativo = 'CLC_LEI_Inglês'"
                Dim dtModuloExiste = GetDataSet(SubsonicProviderHelpers.Efa, sql).Tables(0)

                ' Only the first of the four codes is checked. Its presence means the whole block
                ' ran before, so the four INSERTs and the turma links are skipped together.
                If dtModuloExiste.Rows.Count = 0 Then
                    sql = "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & pkCLC & ", 'CLC_LEI_Inglês', 50, 'LE Inglês - Iniciação'); "
                    sql += "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & pkCLC & ", 'CLC_LEC_Inglês', 50, 'LE Inglês - Continuação'); "
                    sql += "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & pkCLC & ", 'CLC_LEI_Francês', 50, 'LE Francês - Iniciação'); "
                    sql += "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (4, " & pkCLC & ", 'CLC_LEC_Francês', 50, 'LE Francês - Continuação'); "

                    ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                    'Obter as Turmas que existe de nivel B2
                    sql = "SELECT * FROM M_Turma JOIN C_Curso ON Fk_Curso = Pk_Curso WHERE Niveis = '4'"

                    Dim dtTurmas = GetDataSet(SubsonicProviderHelpers.Efa, sql).Tables(0)

                    For Each dr As DataRow In dtTurmas.Rows
                        ' The string conversion throws on a null LinguaEstrangeira. That jumps to
                        ' the Catch and skips the remaining turmas, while rows already inserted
                        ' stay.
                        Dim le As String = dr("LinguaEstrangeira")
                        Dim pkT As Integer = dr("Pk_Turma")

                        ' Only the exact unaccented values "Ingles" and "Frances" get modules. Any
                        ' other language value leaves the turma unchanged.
                        If le = "Ingles" Then
                            'Adicionar as disciplinas I e C Ingles a linha de matricula
                            Dim dtM = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT * FROM C_Modulo WHERE CodigoDesignativo IN ('CLC_LEI_Inglês', 'CLC_LEC_Inglês')").Tables(0)
                            For Each drM As DataRow In dtM.Rows
                                Dim pkM As Integer = drM("Pk_Modulo")
                                ExecuteSQL(SubsonicProviderHelpers.Efa, "INSERT INTO M_ModuloTurma (Fk_Turma, Fk_Modulo, Turno) VALUES (" & pkT & ", " & pkM & ", 1)")
                            Next
                        ElseIf le = "Frances" Then
                            'Adicionar as disciplinas I e C Frances a linha de matricula
                            Dim dtM = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT * FROM C_Modulo WHERE CodigoDesignativo IN ('CLC_LEI_Francês', 'CLC_LEC_Francês')").Tables(0)
                            For Each drM As DataRow In dtM.Rows
                                Dim pkM As Integer = drM("Pk_Modulo")
                                ExecuteSQL(SubsonicProviderHelpers.Efa, "INSERT INTO M_ModuloTurma (Fk_Turma, Fk_Modulo, Turno) VALUES (" & pkT & ", " & pkM & ", 1)")
                            Next
                        End If
                    Next

                End If
            Catch ex As Exception
                EscreveLogErro("2010.027", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2011_10_11()
            Try
                ' The query finds which courses with the two names have at least one turma. That
                ' result decides which duplicate-removal rule applies below.
                Dim sql = "SELECT DISTINCT Pk_Curso FROM C_Curso JOIN M_Turma ON Pk_Curso = Fk_Curso WHERE C_Curso.Designacao IN ('B2 (Profissional)', 'B1+2 (Profissional)')"
                Dim dt = GetDataSet(SubsonicProviderHelpers.Efa, sql).Tables(0)

                If dt.Rows.Count = 0 Then
                    ' When no such course has a turma, every row with either name can be deleted
                    ' except one per name.
                    Dim dtc = GetDataSet(SubsonicProviderHelpers.Efa, "select * FROM C_Curso WHERE Designacao in ('B2 (Profissional)', 'B1+2 (Profissional)')").Tables(0)

                    sql = ""
                    ' jaVistoB2 and jaVistoB12 record whether the first row of each name has already been
                    ' seen and kept.
                    Dim jaVistoB2 As Boolean = False
                    Dim jaVistoB12 As Boolean = False


                    ' No ORDER BY is used, so the row kept for each name is whichever comes first
                    ' in the returned order. For example, with three unreferenced 'B2
                    ' (Profissional)' rows 5, 8 and 9 returned in that order, 5 is kept and 8 and
                    ' 9 are deleted.
                    For Each dr As DataRow In dtc.Rows
                        Dim d As String = dr("Designacao")
                        Dim pkC As Integer = dr("Pk_Curso")

                        If d = "B2 (Profissional)" Then
                            If jaVistoB2 Then
                                'Apagar
                                sql += "DELETE FROM C_Curso WHERE Pk_Curso = " & pkC & "; "
                            Else
                                jaVistoB2 = True
                            End If
                        ElseIf d = "B1+2 (Profissional)" Then
                            If jaVistoB12 Then
                                'Apagar
                                sql += "DELETE FROM C_Curso WHERE Pk_Curso = " & pkC & "; "
                            Else
                                jaVistoB12 = True
                            End If
                        End If

                    Next

                    If sql <> "" Then
                        'Remove possible duplicates
                        ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
                    End If
                Else

                    ' When some courses are in use, every course with these names that no turma
                    ' references is deleted. For example, 'B2 (Profissional)' rows 5, 8 and 9 with
                    ' turmas only on 8 lose 5 and 9.
                    Dim colsp = dt.Distinct(Of Integer)("Pk_Curso")

                    'Remove possible duplicates
                    ExecuteSQL(SubsonicProviderHelpers.Efa, "DELETE FROM C_Curso WHERE Pk_Curso NOT IN " + BuildIN(colsp, "") + " AND Designacao IN ('B2 (Profissional)', 'B1+2 (Profissional)')")
                End If

            Catch ex As Exception
                EscreveLogErro("2010.026", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2011_10_3()
            Try
                ' This step has no existence check of its own. Any error from CriaTabela is logged
                ' and not rethrown.
                CriaTabela("S_SumarioCargo")
            Catch ex As Exception
                EscreveLogErro("Erro ao criar tabela de sumarios cargos.", ex.Message)
            End Try
        End Sub


        Private Sub Actualizacao_2011_9_13()
            Try
                ' An existing PercursoAluno column ends the step before both the ALTER and the
                ' backfill.
                If VerificaExisteCampoTabela("M_Matricula", "PercursoAluno") Then Exit Sub
                ExecuteSQL(SubsonicProviderHelpers.Efa, "ALTER TABLE M_Matricula ADD PercursoAluno varchar(500) NULL")

                ' The inner joins leave out matriculas without a turma or course, so their
                ' PercursoAluno stays NULL.
                Dim ds = GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Matricula, C.Designacao FROM M_Matricula JOIN M_Turma ON Fk_Turma = Pk_Turma JOIN C_Curso C ON Fk_Curso = Pk_Curso")

                Dim sql = ""

                For Each dr As DataRow In ds.Tables(0).Rows
                    ' Single quotes in the designation are doubled to keep the SQL literal intact,
                    ' so O'Neil becomes O''Neil.
                    sql += "UPDATE M_Matricula SET PercursoAluno = '" & Replace(dr.Try("Designacao"), "'", "''") & "' WHERE Pk_Matricula = " & dr.Try("Pk_Matricula", 0) & "; "
                Next

                If sql <> "" Then
                    ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
                End If
            Catch ex As Exception
                EscreveLogErro("Erro ao criar a coluna PercursoAluno.", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2011_9_7()
            Try
                ' Only TipoContratoME is checked. All six columns are added together in one batch,
                ' so its presence stands for all of them.
                If VerificaExisteCampoTabela("M_Matricula", "TipoContratoME") Then Exit Sub

                Dim sql = "ALTER TABLE M_Matricula ADD TipoContratoME Int NULL; "
                sql += "ALTER TABLE M_Matricula ADD CapitacaoAgregadoFamiliar Float NULL; "
                sql += "ALTER TABLE M_Matricula ADD EncaminhadoOrganismoEstatal Bit NULL; "
                sql += "ALTER TABLE M_Matricula ADD EncaminhadoEncEdu Bit NULL; "
                sql += "ALTER TABLE M_Matricula ADD Inicio Datetime NULL; "
                sql += "ALTER TABLE M_Matricula ADD Validade Datetime NULL; "

                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)

                ' The value is read from the Ident connection for school Pk_Escola 1. Without a
                ' non-null value, ptc keeps the fallback 6.
                sql = "SELECT Fk_TipoContratoME FROM D_Escola WHERE Pk_Escola = 1 AND Fk_TipoContratoME IS NOT NULL"
                Dim dtt = GetDataSet(SubsonicProviderHelpers.Ident, sql).Tables(0)
                Dim ptc = 6
                If dtt.Rows.Count > 0 Then
                    ptc = dtt.Rows(0)(0)
                End If

                'update valor fixo
                ExecuteSQL(SubsonicProviderHelpers.Efa, "UPDATE M_Matricula SET TipoContratoME = " & ptc)

            Catch ex As Exception
                EscreveLogErro("Erro ao criar a coluna TipoContractoME.", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2011_04_15()
            Try
                Dim sql As String = ""
                If VerificaExisteTabela("C_LigacaoDisciplinaCodigoMisi") Then
                    sql = "select * from C_LigacaoDisciplinaCodigoMisi"
                    Dim dsTurmas = GetDataSet(SubsonicProviderHelpers.Efa, sql)
                    ' Rows.Count is read as a Boolean, where any non-zero count is True. A link
                    ' table that already holds rows ends the step.
                    If dsTurmas.Tables(0).Rows.Count Then
                        Exit Sub
                    End If
                End If

                'OBTEM AS TURMAS
                sql = "SELECT * FROM M_Turma"
                ' This snapshot of turmas is taken before any update. It is reused both for the
                ' Fk_Escola fill and for the per-turma link inserts.
                Dim dt As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Efa, sql).Tables(0)

                'obtém as disciplinas
                If Not VerificaExisteCampoTabela("C_Disciplina", "CodigoInterno") Then
                    sql = "ALTER TABLE C_Disciplina ADD CodigoInterno Int NULL"
                    ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
                End If
                sql = "SELECT * FROM C_Disciplina"
                Dim dtDisciplinas As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Efa, sql).Tables(0)

                'Para cada disciplina
                sql = ""
                For Each dr As DataRow In dtDisciplinas.Rows
                    ' Each known abbreviation maps to a CodigoInterno from 1 to 9, and other
                    ' abbreviations stay NULL. These codes are the keys of dicCodigosMisi below.
                    ' For example, "(TIC)" gets 4, which later maps to 48002.
                    Dim pk As Integer = dr(Disciplina.Columns.Pk_Disciplina)
                    Select Case dr(Disciplina.Columns.Abreviatura)
                        Case "(CE)"
                            sql += "UPDATE C_Disciplina SET CodigoInterno = " & 1 & " WHERE Pk_Disciplina = " & pk & "; "
                        Case "(LC)"
                            sql += "UPDATE C_Disciplina SET CodigoInterno = " & 2 & " WHERE Pk_Disciplina = " & pk & "; "
                        Case "(MV)"
                            sql += "UPDATE C_Disciplina SET CodigoInterno = " & 3 & " WHERE Pk_Disciplina = " & pk & "; "
                        Case "(TIC)"
                            sql += "UPDATE C_Disciplina SET CodigoInterno = " & 4 & " WHERE Pk_Disciplina = " & pk & "; "
                        Case "(CP)"
                            sql += "UPDATE C_Disciplina SET CodigoInterno = " & 5 & " WHERE Pk_Disciplina = " & pk & "; "
                        Case "(STC)"
                            sql += "UPDATE C_Disciplina SET CodigoInterno = " & 6 & " WHERE Pk_Disciplina = " & pk & "; "
                        Case "(CLC)"
                            sql += "UPDATE C_Disciplina SET CodigoInterno = " & 7 & " WHERE Pk_Disciplina = " & pk & "; "
                        Case "(AA)"
                            sql += "UPDATE C_Disciplina SET CodigoInterno = " & 8 & " WHERE Pk_Disciplina = " & pk & "; "
                        Case "(PRA)"
                            sql += "UPDATE C_Disciplina SET CodigoInterno = " & 9 & " WHERE Pk_Disciplina = " & pk & "; "
                    End Select
                Next

                If sql <> "" Then
                    ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
                End If

                'Actualiza as turmas com a fk da escola a que pertence.
                sql = "SELECT DISTINCT FK_EscolaSede FROM D_EscolasAgrupamento"
                ' The query uses DISTINCT without ORDER BY, so when several FK_EscolaSede values
                ' exist, which one FirstCell returns is not fixed.
                Dim fkescola As Integer = GetDataSet(SubsonicProviderHelpers.Ident, sql).Tables(0).FirstCell(Of Integer)(0)
                sql = ""

                For Each dr As DataRow In dt.Rows
                    ' Reading Fk_Escola requires the column added by Actualizacao_2011_04_07.
                    ' Without it, the DataRow indexer throws and the step is logged as failed.
                    If dr("Fk_Escola") Is DBNull.Value Then
                        ' Each turma read earlier with a null Fk_Escola is set to the first
                        ' FK_EscolaSede. Turmas that already have a school keep it.
                        sql += "UPDATE M_Turma SET Fk_Escola = " & fkescola & " WHERE Pk_Turma = " & CInt(dr("Pk_Turma")) & "; "
                    End If
                Next

                If sql <> "" Then
                    ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
                End If

                'Cria tabelas
                If Not VerificaExisteTabela("C_LigacaoDisciplinaCodigoMisi") Then
                    CriaTabela("C_LigacaoDisciplinaCodigoMisi")
                End If

                ' M_CargaHorariaProfessor is only created here. This step inserts no rows into it.
                If Not VerificaExisteTabela("M_CargaHorariaProfessor") Then
                    CriaTabela("M_CargaHorariaProfessor")
                End If

                'Para cada turma
                Dim dicCodigosMisi As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
                ' Keys are the CodigoInterno values assigned above, and the values are the codes
                ' stored in CodigoMisi.
                dicCodigosMisi(1) = 91002
                dicCodigosMisi(2) = 91008
                dicCodigosMisi(3) = 91009
                dicCodigosMisi(4) = 48002
                dicCodigosMisi(5) = 91004
                dicCodigosMisi(6) = 91011
                dicCodigosMisi(7) = 91007
                dicCodigosMisi(8) = 91001
                dicCodigosMisi(9) = 91010

                For Each dr As DataRow In dt.Rows
                    Dim pk = CInt(dr("Pk_Turma"))

                    ' For one turma, the query lists each distinct discipline reachable through
                    ' its modules, together with that discipline's CodigoInterno.
                    sql = "SELECT DISTINCT " & Modulo.Columns.Fk_Disciplina & ", " & Disciplina.Columns.CodigoInterno & " "
                    sql += "FROM " & Tables.ModuloTurma & " "
                    sql += "INNER JOIN " & Tables.Modulo & " ON Fk_Modulo = " & Modulo.Columns.Pk_Modulo & " "
                    sql += "INNER JOIN " & Tables.Disciplina & " ON " & Modulo.Columns.Fk_Disciplina & " = " & Disciplina.Columns.Pk_Disciplina & " "
                    sql += "WHERE Fk_Turma = " & pk

                    'vê quais as disciplinas q tem
                    Dim dt1 As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Efa, sql).Tables(0)

                    'Vai à tabela da disciplinas ver o codigo interno
                    sql = ""
                    For Each ddr As Data.DataRow In dt1.Rows
                        Dim pkDisciplina As Integer = ddr(Modulo.Columns.Fk_Disciplina)
                        ' A discipline whose CodigoInterno is not one of the keys 1 to 9 above has
                        ' no MISI code and gets no link row.
                        If ddr(Disciplina.Columns.CodigoInterno) Is DBNull.Value Then Continue For
                        Dim codigoInterno As Integer = ddr(Disciplina.Columns.CodigoInterno)
                        If Not dicCodigosMisi.ContainsKey(codigoInterno) Then Continue For

                        'Regista o codigo misy na turma para aquela disciplina
                        sql += "INSERT INTO C_LigacaoDisciplinaCodigoMisi(Fk_Turma, Fk_Disciplina, CodigoMisi) VALUES (" & pk & ", " & pkDisciplina & ", " & dicCodigosMisi(codigoInterno) & "); "
                    Next


                    ' One INSERT batch is sent per turma. A turma with no mapped disciplines sends
                    ' nothing.
                    If sql <> "" Then
                        ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
                    End If
                Next
            Catch ex As Exception
                EscreveLogErro("Erro ao criar as tabelas C_LigacaoDisciplinaCodigoMISI e M_CargaHoriaProfessor.", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2011_04_07()
            Try
                ' The column is added only when it is missing, and is left NULL for
                ' Actualizacao_2011_04_15 to fill.
                If Not VerificaExisteCampoTabela("M_Turma", "Fk_Escola") Then
                    Dim sql = "ALTER TABLE M_Turma ADD Fk_Escola Int NULL"
                    ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
                End If
            Catch ex As Exception
                EscreveLogErro("Erro ao adicionar a coluna Fk_Escola na tabela M_Turma.", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2011_02_10()
            ' The type check runs outside the Try, so an exception from DaTipoColuna is not caught
            ' by this method. Once the column is DATETIME, the step does nothing.
            If DaTipoColuna("M_Turma", "Inicio") = "DATETIME" Then Exit Sub
            Try
                ' Style 105 parses the stored text as day-month-year. The values are rewritten
                ' while the columns are still text, so the later ALTER COLUMN only has to convert
                ' values that CONVERT has already produced.
                Dim sql = "UPDATE M_Turma SET Inicio = CONVERT(DATETIME, Inicio, 105); "
                sql += "UPDATE M_Turma SET Fim = CONVERT(DATETIME, Fim, 105); "
                sql += "ALTER TABLE M_Turma ALTER COLUMN Inicio DATETIME; "
                sql += "ALTER TABLE M_Turma ALTER COLUMN Fim DATETIME"

                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
            Catch ex As Exception
                EscreveLogErro("Erro ao converter a data de inicio e fim da turma.", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2011_01_14()
            If DaTipoColuna("M_Matricula", "Data") = "DATETIME" Then Exit Sub
            Try
                ' The UPDATE and the ALTER run in one batch, converting the text values before the
                ' column type is changed. The earlier type check makes later runs skip this step.
                Dim sql = "UPDATE M_Matricula SET Data = CONVERT(DATETIME, Data, 105) "
                sql += "ALTER TABLE M_Matricula ALTER COLUMN Data DATETIME"
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
            Catch ex As Exception
                EscreveLogErro("Erro ao converter a data da tabela matricula ", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2010_12_14()
            ' The column is added as nullable, and then every existing row is set to 0. Existing
            ' matriculas therefore start at 0 rather than NULL.
            If VerificaExisteCampoTabela("M_Matricula", "AlunoComNEE") Then Exit Sub
            Try
                Dim sql = "ALTER TABLE M_Matricula ADD AlunoComNEE BIT NULL"
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
                sql = "UPDATE M_Matricula SET AlunoComNEE = 0"
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
            Catch ex As Exception
                EscreveLogErro("Adiciona necessidades especiais.", ex.Message)
            End Try
        End Sub

        Private Sub Actualizacao_2010_12_13()
            ' The type name is compared in upper case. Once Sumario reports TEXT, the ALTER is
            ' skipped.
            If DaTipoColuna("S_Sumario", "Sumario") = "TEXT" Then Exit Sub
            Try
                Dim sql = "ALTER TABLE S_Sumario ALTER COLUMN Sumario Text"
                ExecuteSQL(SubsonicProviderHelpers.Efa, sql)
            Catch ex As Exception
                EscreveLogErro("Altera tipo do campo Sumario da tabela S_Sumario", ex.Message)
            End Try
        End Sub

    End Class
End Namespace
