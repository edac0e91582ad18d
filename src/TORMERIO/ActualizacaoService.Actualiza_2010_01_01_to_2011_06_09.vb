' Schema upgrade steps for the Ident database. Each step is a private Boolean function that
' creates tables, adds, drops, renames or resizes columns, or inserts rows through helper calls,
' and returns True when it finishes. Every step wraps its calls in Try/Catch. An exception skips
' the remaining calls of that step, is logged through EscreveLogErro under an "Ident - 2010.NNN"
' label matching its region, and makes the step return False. Later steps read or reshape what
' earlier ones created: 2010.024 filters on the column added in 2010.006, and 2010.023 moves the
' column added in 2010.021 into its own table, so the steps only fit together in region order.
Imports System.Data.SqlClient
Imports InovarMais.Core.SQL
Imports ServiceStack
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.TORMERIO
Partial Friend Class ActualizacaoService

#Region "2010"

#Region "2010.004"
    ''' <summary>
    ''' Names the whole base table set first and only afterwards adds columns, so every CriaCampo in
    ''' this step targets a table already passed to CriaTabela earlier in the same step.
    ''' </summary>
    Private Function Actualiza_2010_01_01() As Boolean
        Try
            CriaTabela("I_IdentAluno")
            CriaTabela("I_BoletimVacinas")
            CriaTabela("I_PreInscricaoAluno")
            CriaTabela("D_Escola")
            CriaTabela("D_EscolasAgrupamento")
            CriaTabela("D_DRE")
            CriaTabela("D_CAE")
            CriaTabela("D_SAE")
            CriaTabela("D_OrgaoGestao")
            CriaTabela("D_Professor")
            CriaTabela("D_NomeAnoEscolar")
            CriaTabela("D_AnoLectivo")
            CriaTabela("D_AnoLectivoTempoLectivo")
            CriaTabela("D_EncarregadoEducacao")
            CriaTabela("D_TipoVacina")
            CriaTabela("D_TipoVacinaCorrespondeWinga")
            CriaTabela("D_CoordenadorEscolas")
            CriaTabela("D_LigacaoUtilizadorProfessor")
            CriaTabela("D_PercursoEscolarAluno")
            CriaTabela("D_Habilitacoes1Ciclo")
            CriaTabela("D_Habilitacoes2Ciclo")
            CriaTabela("D_Habilitacoes2CicloNotas")
            CriaTabela("D_Habilitacoes3Ciclo")
            CriaTabela("D_Habilitacoes3CicloNotas")
            CriaTabela("D_EscolasAgrupamentoNivelEnsino")
            CriaTabela("LoginDoAluno")
            CriaTabela("H_HorarioTurma")
            CriaTabela("H_HorarioDisciplina")
            CriaTabela("H_Sala")
            CriaCampo("BoletimVacinasActualizado", "I_IdentAluno", "BIT NULL")
            CriaCampo("DataProximaVacina", "I_IdentAluno", "DATETIME NULL")
            ' The older FK_EscolaAgrupamento column is added only when
            ' FK_EscolaAgrupamentoNivelEnsino (added by 2010.006) is not already there. A database
            ' that already has the newer column skips it, and 2010.011 removes
            ' FK_EscolaAgrupamento again.
            If Not VerificaExisteCampoTabela("D_AnoLectivoTempoLectivo", "FK_EscolaAgrupamentoNivelEnsino") Then
                CriaCampo("FK_EscolaAgrupamento", "D_AnoLectivoTempoLectivo", "INT NULL")
            End If
            CriaCampo("PublicarNotas1P", "D_AnoLectivo", "BIT NULL")
            CriaCampo("PublicarNotas2P", "D_AnoLectivo", "BIT NULL")
            CriaCampo("PublicarNotas3P", "D_AnoLectivo", "BIT NULL")
            CriaCampo("NumeroHorario", "H_HorarioTurma", "INT NULL")
            CriaCampo("Inicio", "H_HorarioTurma", "DATETIME NULL")
            CriaCampo("Termo", "H_HorarioTurma", "DATETIME NULL")
            CriaCampo("fk_Turma", "H_HorarioTurma", "INT NULL")
            CriaCampo("FK_Pessoal", "D_Professor", "INT NULL")
            CriaCampo("fk_Horario", "H_HorarioDisciplina", "INT NULL")
            CriaCampo("fk_MatrizCurricular", "H_HorarioDisciplina", "INT NULL")
            CriaCampo("Activa", "H_HorarioDisciplina", "BIT NULL")
            CriaCampo("FK_Sala", "H_HorarioDisciplina", "INT NULL")
            CriaCampo("Sala", "H_Sala", "VARCHAR(100) NULL")
            CriaCampo("Abreviatura", "H_Sala", "VARCHAR(50) NULL")
            ' These two columns are declared INT NOT NULL without a default, unlike the other
            ' added columns here, which are nullable.
            CriaCampo("FK_Utilizador", "D_LigacaoUtilizadorProfessor", "INT NOT NULL")
            CriaCampo("FK_Professor", "D_LigacaoUtilizadorProfessor", "INT NOT NULL")
            CriaTabela("I_BoletimVacinas")
            CriaCampo("ID_Aluno", "I_BoletimVacinas", "INT NULL")
            CriaCampo("ID_Vacina", "I_BoletimVacinas", "INT NULL")
            CriaCampo("Ultima_Dose", "I_BoletimVacinas", "DATETIME NULL")
            CriaCampo("Proxima_Dose", "I_BoletimVacinas", "DATETIME NULL")
            CriaCampo("Atrasada", "I_BoletimVacinas", "BIT NULL")
            CriaCampo("Terminada", "I_BoletimVacinas", "BIT NULL")
            CriaCampo("ID_Utilizador", "I_BoletimVacinas", "INT NULL")
            CriaCampo("ID_Posto", "I_BoletimVacinas", "INT NULL")
            CriaCampo("Data_Hora_Alt", "I_BoletimVacinas", "DATETIME NULL")
            ' The first argument of these calls runs 17 to 23 in this step, 24 to 30 in 2010.005
            ' and 31 in 2010.022, so no two calls repeat it.
            CriaAnoEscolarAntesVersao2010006(17, "Sem Ano", 1, 7)
            CriaCampoEscola()
            ' D_Configuracao is created here and gets its BIT flag columns in 2010.011.
            CriaTabela("D_Configuracao")
            CriaAnoEscolarAntesVersao2010006(18, "1", 1, 14)
            CriaAnoEscolarAntesVersao2010006(19, "2", 2, 14)
            CriaAnoEscolarAntesVersao2010006(20, "1", 1, 15)
            CriaAnoEscolarAntesVersao2010006(21, "1", 1, 16)
            CriaAnoEscolarAntesVersao2010006(22, "2", 2, 16)
            CriaAnoEscolarAntesVersao2010006(23, "1", 1, 17)
        Catch ex As Exception
            ' The label text, not the method name, is what ties a logged failure to this step.
            EscreveLogErro("Ident - 2010.004", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.005"
    Private Function Actualiza_2010_05_26() As Boolean
        Try
            CriaAnoEscolarAntesVersao2010006(24, "Sem Ano", 1, 6)
            CriaAnoEscolarAntesVersao2010006(25, "Sem Ano", 1, 11)
            CriaAnoEscolarAntesVersao2010006(26, "Sem Ano", 1, 12)
            CriaAnoEscolarAntesVersao2010006(27, "Sem Ano", 1, 7)
            CriaAnoEscolarAntesVersao2010006(28, "Sem Ano", 1, 8)
            CriaAnoEscolarAntesVersao2010006(29, "Sem Ano", 1, 9)
            CriaAnoEscolarAntesVersao2010006(30, "Sem Ano", 1, 10)
            ' In SQL Server, adding a NOT NULL column to a table that already has rows needs a
            ' default; the empty-string default fills those rows.
            CriaCampo("NomeAbreviadoParaTurma", "D_NomeAnoEscolar", "VARCHAR(250) NOT NULL DEFAULT ''")
            CriaCampo("NomeExtensoParaTurma", "D_NomeAnoEscolar", "VARCHAR(250) NOT NULL DEFAULT ''")
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.005", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.006"
    Private Function Actualiza_2010_06_01_17_40() As Boolean
        Try
            ' Rows already in D_AnoLectivoTempoLectivo receive 0 from the default. That value of 0
            ' is what 2010.024 tests for.
            CriaCampo("FK_EscolaAgrupamentoNivelEnsino", "D_AnoLectivoTempoLectivo", "INT NOT NULL DEFAULT 0")
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.006", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.007"
    Private Function Actualiza_2010_06_07() As Boolean
        Try
            ' DataFalta added here lives only until 2010.012, which drops it; the four audit
            ' columns stay.
            CriaCampo("DataFalta", "I_BoletimVacinas", "DATETIME NULL")
            CriaCampo("CreatedOn", "I_BoletimVacinas", "DATETIME NULL")
            CriaCampo("CreatedBy", "I_BoletimVacinas", "VARCHAR(50) NULL")
            CriaCampo("ModifiedOn", "I_BoletimVacinas", "DATETIME NULL")
            CriaCampo("ModifiedBy", "I_BoletimVacinas", "VARCHAR(50) NULL")
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.007", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.008"
    Private Function Actualiza_2010_06_09() As Boolean
        Try
            CriaTabela("H_HorarioDatas")
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.008", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.009"
    Private Function Actualiza_2010_06_23() As Boolean
        Try
            ' Works on H_HorarioDatas, the table created by the previous step, passing the table
            ' name and then the two column names.
            AlteraNomeCampoNaTabela("H_HorarioDatas", "FK_MatrizCurricular", "FK_OfertaTurno")
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.009", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region



#Region "2010.011"
    Private Function Actualiza_2010_06_25() As Boolean
        Try

            ' Removes the column that 2010.004 added only conditionally. Its role is taken by
            ' FK_EscolaAgrupamentoNivelEnsino, which exists since 2010.006.
            EliminaCampo("FK_EscolaAgrupamento", "D_AnoLectivoTempoLectivo")
            ' All six flags are nullable BIT, so existing D_Configuracao rows need no default and
            ' read as NULL until set.
            CriaCampo("SumariosObrigatoriosFaltas", "D_Configuracao", "BIT NULL")
            CriaCampo("DTPodeApagarFaltasDiscMaterial", "D_Configuracao", "BIT NULL")
            CriaCampo("TotalAulasFaltasPorPeriodo", "D_Configuracao", "BIT NULL")
            CriaCampo("UsaSige2", "D_Configuracao", "BIT NULL")
            CriaCampo("UsaSige3", "D_Configuracao", "BIT NULL")
            CriaCampo("ImpPautaAvaliacaoPorPeriodo", "D_Configuracao", "BIT NULL")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.011", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.012"
    Private Function Actualiza_2010_07_08() As Boolean
        Try

            ' Removes DataFalta, added by 2010.007.
            EliminaCampo("DataFalta", "I_BoletimVacinas")
            ' AlterarTamanhoCampoNaTabela takes the table first, then the column, then the full
            ' new type, which is the reverse of CriaCampo's column-then-table order.
            AlterarTamanhoCampoNaTabela("I_IdentAluno", "NOME", "VARCHAR(255)")
            AlterarTamanhoCampoNaTabela("I_IdentAluno", "PAI", "VARCHAR(255)")
            AlterarTamanhoCampoNaTabela("I_IdentAluno", "MAE", "VARCHAR(255)")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.012", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.013"
    Private Function Actualiza_2010_07_16() As Boolean
        Try

            ' The numbers 18, 19, 21 and 22 are first arguments used for
            ' CriaAnoEscolarAntesVersao2010006 in 2010.004. The numbers 20 and 23 from that step
            ' get no call here. Each call passes a short and a long text, the same pairing as the
            ' two name columns added to D_NomeAnoEscolar in 2010.005.
            CorrigeAnosNomesParaTurma(18, "CEF 1A - 1", "Curso de Educação e Formação Tipo 1A - 1")
            CorrigeAnosNomesParaTurma(19, "CEF 1A - 2", "Curso de Educação e Formação Tipo 1A - 2")
            CorrigeAnosNomesParaTurma(21, "CEF 2 - 1", "Curso de Educação e Formação Tipo 2 - 1")
            CorrigeAnosNomesParaTurma(22, "CEF 2 - 2", "Curso de Educação e Formação Tipo 2 - 2")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.013", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.014"
    Private Function Actualiza_2010_07_28() As Boolean
        Try

            AlterarTamanhoCampoNaTabela("D_Habilitacoes2CicloNotas", "Nota5Ano", "VARCHAR(50)")
            AlterarTamanhoCampoNaTabela("D_Habilitacoes2CicloNotas", "Nota6Ano", "VARCHAR(50)")
            AlterarTamanhoCampoNaTabela("D_Habilitacoes3CicloNotas", "Nota7Ano", "VARCHAR(50)")
            AlterarTamanhoCampoNaTabela("D_Habilitacoes3CicloNotas", "Nota8Ano", "VARCHAR(50)")
            AlterarTamanhoCampoNaTabela("D_Habilitacoes3CicloNotas", "Nota9Ano", "VARCHAR(50)")
            ' NotaExame exists in both the 2nd and 3rd cycle tables, so each table gets its own
            ' call.
            AlterarTamanhoCampoNaTabela("D_Habilitacoes2CicloNotas", "NotaExame", "VARCHAR(50)")
            AlterarTamanhoCampoNaTabela("D_Habilitacoes3CicloNotas", "NotaExame", "VARCHAR(50)")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.014", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.015"
    Private Function Actualiza_2010_08_03() As Boolean
        Try

            CriaCampo("LocalidadeImpressao", "D_Escola", "VARCHAR(255) NULL")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.015", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.016"
    Private Function Actualiza_2010_09_13() As Boolean
        Try

            CriaCampo("ProfessorExternoEscola", "D_Professor", "BIT NULL")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.016", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.017"
    Private Function Actualiza_2010_09_14() As Boolean
        Try

            CriaCampo("NumMinutosUmTempoLectivo", "D_EscolasAgrupamento", "FLOAT NULL")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.017", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.018"
    Private Function Actualiza_2010_10_18() As Boolean
        Try

            CriaCampo("Oferecido", "D_EscolasAgrupamentoNivelEnsino", "BIT NULL")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.018", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.019"
    Private Function Actualiza_2010_11_11() As Boolean
        Try

            Dim Cargo As String = "Coordenador(a) Técnico(a)"

            ' The IF NOT EXISTS guard inserts the Cargo text only when no D_SAE row already has
            ' that Descricao, so running the step again adds no second row.
            Dim SQL As String = _
                "IF NOT EXISTS(SELECT * FROM D_SAE WHERE Descricao = '" + Cargo + "') " & _
                "INSERT INTO D_SAE (Descricao) VALUES ('" + Cargo + "')"

            ExecuteSQL(SubsonicProviderHelpers.Ident, SQL, 0)

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.019", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.020"
    Private Function Actualiza_2011_01_24_17_30_00() As Boolean
        Try

            CriaTabela("D_Habilitacoes2CicloCEF")
            CriaTabela("D_Habilitacoes2CicloNotasCEF")
            CriaTabela("D_Habilitacoes3CicloCEF")
            CriaTabela("D_Habilitacoes3CicloNotasCEF")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.020", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.021"
    Private Function Actualiza_2011_02_14_11_12_00() As Boolean
        Try

            ' This column is short-lived: 2010.023 copies its values into
            ' D_CoordenadorEscolaAgrupamento and then drops it.
            CriaCampo("FK_Professor", "D_EscolasAgrupamento", "INT")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.021", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.022"
    Private Function Actualiza_2011_03_16_15_05_00() As Boolean
        Try

            ' Unlike CriaAnoEscolarAntesVersao2010006, CriaAnoEscolar also takes a short and a
            ' long name string after the four leading arguments.
            CriaAnoEscolar(31, "Sem Ano", 1, 13, "OP-PROF", "Programa Oportunidade Profissionalizante")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.022", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region


#Region "2010.023"
    Private Function Actualiza_2011_03_28_19_40_00() As Boolean
        Try

            ' Returns True before creating anything when FK_Professor is absent. A database where
            ' the column was never added, or was already dropped by an earlier run of this step,
            ' is treated as done.
            If Not VerificaExisteCampoTabela("D_EscolasAgrupamento", "FK_Professor") Then
                Return True
            End If

            CriaTabela("D_CoordenadorEscolaAgrupamento")

            ' Only the first row's PK_AnoLectivo is used. Without ORDER BY, SQL Server does not
            ' fix which row comes first if several years have Ano = 2010. With no such row, the
            ' copy is skipped but the column is still dropped below.
            Using dt As DataTable = Q(SubsonicProviderHelpers.Ident, "SELECT PK_AnoLectivo FROM D_AnoLectivo WHERE Ano = 2010", EmptyParam)

                If dt.Rows.Count > 0 Then
                    ' INSERT ... SELECT writes one row per school whose FK_Professor is not NULL,
                    ' with the year key spliced into the SQL as a literal and CreatedOn taken from
                    ' the server clock. For example, professors 5 and 9 on two schools with year
                    ' key 3 yield two rows, both with FK_AnoLectivo 3.
                    InovarMais.Core.SQL.X(SubsonicProviderHelpers.Ident, "INSERT INTO D_CoordenadorEscolaAgrupamento (FK_Professor, FK_EscolaAgrupamento, FK_AnoLectivo, CreatedOn) " & _
                                                     "SELECT FK_Professor, PK_EscolaAgrupamento, " & dt.Rows(0)("PK_AnoLectivo") & ", GETDATE() " & _
                                                     "FROM D_EscolasAgrupamento " & _
                                                     "WHERE FK_Professor IS NOT NULL", EmptyParam)
                End If

            End Using

            ' Must come after the copy; dropping the column first would discard the professor
            ' links before they are moved.
            EliminaCampo("FK_Professor", "D_EscolasAgrupamento")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.023", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.024"
    Private Function Actualiza_2011_03_29_16_30_00() As Boolean
        Try

            Dim strSQL As String

            ' If any Tempo 16 or 17 row already exists with the default 0 from 2010.006, the step
            ' returns True without inserting anything.
            strSQL = "SELECT PK_AnoLectivoTempoLectivo FROM D_AnoLectivoTempoLectivo WHERE Tempo IN (16, 17) AND FK_EscolaAgrupamentoNivelEnsino = 0"

            Dim dtResult As DataTable = GetDataSet(SubsonicProviderHelpers.Ident, strSQL).Tables(0)

            If dtResult.Rows.Count > 0 Then
                Return True
            End If

            ' Every distinct year and level pair that has a Tempo 15 row will get matching Tempo
            ' 16 and 17 rows. Pairs with no Tempo 15 row get none.
            strSQL = "SELECT DISTINCT FK_AnoLectivo, FK_EscolaAgrupamentoNivelEnsino FROM D_AnoLectivoTempoLectivo WHERE Tempo = 15"

            dtResult = GetDataSet(SubsonicProviderHelpers.Ident, strSQL).Tables(0)

            strSQL = ""

            ' {0} takes the year and {1} the level from the DataRow, formatted straight into the
            ' SQL text. The start and end hours are inserted as empty strings.
            Dim strSQLPadrao As String = "INSERT INTO D_AnoLectivoTempoLectivo (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo, FK_EscolaAgrupamentoNivelEnsino) VALUES ({0}, 16, '', '', {1}); " & _
                                         "INSERT INTO D_AnoLectivoTempoLectivo (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo, FK_EscolaAgrupamentoNivelEnsino) VALUES ({0}, 17, '', '', {1})"

            Dim intRegistos As Integer = 0
            For Each dr As DataRow In dtResult.Rows

                intRegistos += 1
                strSQL &= String.Format(strSQLPadrao, dr("FK_AnoLectivo"), dr("FK_EscolaAgrupamentoNivelEnsino")) & "; "

                ' Each pair adds two INSERTs, so a batch of 25 pairs sends 50 statements in one
                ' ExecuteSQL call before the buffer is cleared. For example, 60 pairs are sent as
                ' batches of 25 and 25, with the remaining 10 sent after the loop.
                If intRegistos >= 25 Then
                    ExecuteSQL(SubsonicProviderHelpers.Ident, strSQL, 0)
                    intRegistos = 0
                    strSQL = ""
                End If

            Next

            ' Sends the leftover partial batch. When no pair matched, or the count was an exact
            ' multiple of 25, strSQL is empty and nothing is sent.
            If Not strSQL = "" Then ExecuteSQL(SubsonicProviderHelpers.Ident, strSQL, 0)

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.024", ex.Message)
            Return False
        End Try

        Return True
    End Function
#End Region

#Region "2010.026"
    Private Function Actualiza_2011_04_27_17_00_00() As Boolean
        Try

            ' Drops Sala from H_Sala, both added in 2010.004, leaving Abreviatura.
            EliminaCampo("Sala", "H_Sala")

        Catch ex As Exception
            EscreveLogErro("Ident - 2010.026", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.028"
    Private Function Actualiza_2011_05_09_16_30_00() As Boolean
        Try
            CriaTabela("D_HabilitacoesSecundario")
            CriaTabela("D_HabilitacoesSecundarioNotas")
            CriaTabela("D_HabilitacoesSecundario_Log")
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.028", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "2010.029"
    Private Function Actualiza_2011_06_09_16_00_00() As Boolean
        Try
            ' These flags go on D_HabilitacoesSecundario, created by 2010.028, and are nullable,
            ' so existing rows read NULL.
            CriaCampo("Transita10Ano", "D_HabilitacoesSecundario", "BIT NULL")
            CriaCampo("Transita11Ano", "D_HabilitacoesSecundario", "BIT NULL")
            CriaCampo("Transita12Ano", "D_HabilitacoesSecundario", "BIT NULL")
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.029", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#End Region

End Class
End Namespace
