' Applies a sequence of schema and data upgrades over the Gallerex connection, with each private
' method forming one step. Each step calls shared helpers of the partial class: CriaTabela and
' CriaCampo add tables and columns, AlterarTamanhoCampoNaTabela redefines a column, and ExecuteSQL
' runs raw statements. Several steps use the Boolean results of CriaTabela or CriaCampo to decide
' whether to seed rows or reset a new column. Later steps build on objects made by earlier ones,
' such as user types renamed twice and columns added to tables created before. Function steps
' catch exceptions, log them with a per-step tag and report False; Sub steps have no handler and
' let exceptions reach their caller.
Imports LorroTix.SubSonicHelper
Imports System.Data.SqlClient
Imports InovarLog
Imports InovarBase32Lib
Namespace LorroTix.DALSASE
Partial Friend Class ActualizacaoService

    ''' <summary>
    ''' Creates the base tables in the order listed, then adds columns to D_Configuracoes and
    ''' LE_LeiteEscolarRelatorioDiario, so each CriaCampo comes after the CriaTabela for its table.
    ''' Nothing in this method wraps the calls in a transaction. If a call throws, the calls before
    ''' it stay applied, the rest are skipped, and the Catch logs the error and returns False.
    ''' </summary>
    Private Function Actualiza_2010_01_01() As Boolean
        Try
            CriaTabela("D_AnoLectivo")
            CriaTabela("D_Alineas")
            CriaTabela("S_Escaloes")
            CriaTabela("S_Bonificacoes")
            CriaTabela("S_BonificacoesEscaloes")
            CriaTabela("S_Candidaturas")
            CriaTabela("S_CandidaturasAgregado")
            CriaTabela("S_CandidaturasAlineas")
            CriaTabela("D_Configuracoes")
            CriaTabela("S_EscaloesGallerexSige")
            CriaTabela("LE_LeiteEscolarRelatorioMensal")
            CriaTabela("LE_LeiteEscolarTransferido")
            CriaTabela("LE_LeiteEscolarRelatorioDiario")
            CriaTabela("R_RequisicaoPorSinistro")
            CriaTabela("R_FacturaDeRequisicaoPorSinistro")
            CriaTabela("SE_Sinistro")
            CriaTabela("SE_SinistroNormalDetalhes")
            CriaTabela("SE_SinistroAtropelamentoDetalhes")
            CriaTabela("SE_SinistroCausaAcidente")
            CriaTabela("SE_SinistroResponsabilidadeAcidente")
            CriaTabela("SE_SinistroAcompanhamentoAluno")
            CriaTabela("SE_SinistroLocalAcindente")
            CriaTabela("SE_SinistroLocalizacaoLesao")
            CriaTabela("T_DetalhesLocalidade")
            CriaTabela("T_DetalhesCircuito")
            CriaTabela("T_Empresa")
            CriaTabela("T_TipoCircuito")
            CriaTabela("T_SenhaPassCircuito")
            CriaTabela("T_SenhaPassCarreiraPublica")
            CriaTabela("T_MesOperacional")
            ' Uses a different helper from CriaTabela for NomesUtilizadores, and the name is
            ' passed as it stands.
            CriaTabelaEmUtilizadoresMaisPermissoes("NomesUtilizadores")
            CriaCampo("UsaSige2", "D_Configuracoes", "BIT NULL")
            CriaCampo("UsaSige3", "D_Configuracoes", "BIT NULL")
            CriaCampo("AlunosServidosPre", "LE_LeiteEscolarRelatorioDiario", "INT NULL")
            CriaCampo("AlunosServidos1Ciclo", "LE_LeiteEscolarRelatorioDiario", "INT NULL")
            CriaCampo("AlunosServidos2Ciclo", "LE_LeiteEscolarRelatorioDiario", "INT NULL")
            CriaCampo("AlunosServidos3Ciclo", "LE_LeiteEscolarRelatorioDiario", "INT NULL")
            ' Runs last, once the four AlunosServidos columns have been requested on
            ' LE_LeiteEscolarRelatorioDiario.
            GuardaNumeroAlunosServidosDepoisApagaos()

        Catch ex As Exception
            ' The tag identifies the failing step in the log. Each step uses its own tag, in
            ' either the "GALLEREX - 2009.0nn" or the "Actualizacao_2009_0nn" form.
            EscreveLogErro("GALLEREX - 2009.021", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2010_12_02() As Boolean
        Try
            CriaCampo("ValorMinimoRendimentoGALLEREX", "D_AnoLectivo", "FLOAT NULL")
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.022", ex.Message)
            Return False
        End Try
        Return True
    End Function


    Private Function Actualiza_2010_08_02() As Boolean
        Try
            ColocaEscaloesNiveisFaltam()
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.023", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Creates three tables, then adds three columns to T_Empresa, a table created in
    ''' Actualiza_2010_01_01.
    ''' </summary>
    Private Function Actualiza_2011_09_05() As Boolean
        Try
            CriaTabela("T_TipoTransporte")
            CriaTabela("T_GestorTransporte")
            CriaTabela("T_LocalEntrada")
            CriaCampo("FK_Escola", "T_Empresa", "INT NULL")
            CriaCampo("FK_TipoTransporte", "T_Empresa", "INT NULL")
            CriaCampo("Activa", "T_Empresa", "BIT NULL")
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.024", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_09_12() As Boolean
        Try
            CriaTabela("T_FichaTransporte")
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_025", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_09_26() As Boolean
        Try
            CriaTabela("T_Passe")
            CriaTabela("T_PasseTipoPasse")
            CriaTabela("T_PasseTipoPasseTransportadora")
            CriaTabela("T_TipoPasse")
            CriaTabela("T_TipoBilhete")
            CriaTabela("T_BilheteTransporte")
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_026", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Here Return True sits inside the Try. When an exception is caught and logged, execution
    ''' leaves the Catch and reaches End Function with no Return, so VB hands back the default
    ''' Boolean, False. Every later Function written in this form reports failure the same way.
    ''' </summary>
    Private Function Actualiza_2011_10_03() As Boolean
        Try

            CriaCampo("FK_Escola", "SE_Sinistro", "INT NULL")
            CriaCampo("AnoLectivo", "SE_Sinistro", "INT NULL")
            CriaCampo("FK_TipoEncaminhamento", "SE_Sinistro", "INT NULL")
            CriaCampo("DanosATerceiros", "SE_Sinistro", "BIT NULL")
            CriaCampo("FK_AnoEscolar", "SE_Sinistro", "INT NULL")
            CriaCampo("FK_Turma", "SE_Sinistro", "INT NULL")
            CriaCampo("FK_Matricula", "SE_Sinistro", "INT NULL")
            CriaCampo("MatriculaInovarAlunos", "SE_Sinistro", "BIT NULL")
            CriaCampo("MatriculaInovarProfissional", "SE_Sinistro", "BIT NULL")
            CriaCampo("MatriculaInovarEFA", "SE_Sinistro", "BIT NULL")


            CriaTabela("SE_TipoEncaminhamento")

            ' The same CodME INT NULL column is added to five SE_Sinistro tables created in
            ' Actualiza_2010_01_01. SE_SinistroLocalAcindente is spelled exactly as it was when
            ' created there.
            CriaCampo("CodME", "SE_SinistroCausaAcidente", "INT NULL")
            CriaCampo("CodME", "SE_SinistroLocalAcindente", "INT NULL")
            CriaCampo("CodME", "SE_SinistroLocalizacaoLesao", "INT NULL")
            CriaCampo("CodME", "SE_SinistroResponsabilidadeAcidente", "INT NULL")
            CriaCampo("CodME", "SE_SinistroAcompanhamentoAluno", "INT NULL")
            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_027", ex.Message)
        End Try
    End Function


    Private Function Actualiza_2011_10_11() As Boolean
        Try

            CriaTabela("SE_TipoDiscriminacaoDespesa")
            CriaCampo("FK_TipoDiscriminacaoDespesa", "R_FacturaDeRequisicaoPorSinistro", "INT NULL")

            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_028", ex.Message)
        End Try
    End Function

    Private Function Actualiza_2011_10_13() As Boolean
        Try

            CriaTabela("SE_SeguroViagem")
            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_029", ex.Message)
        End Try

    End Function

    Private Function Actualiza_2011_10_17() As Boolean
        Try

            ' The three Matricula BIT NULL columns on S_Candidaturas have the same names and types
            ' as those added to SE_Sinistro in Actualiza_2011_10_03.
            CriaCampo("Continente", "S_Escaloes", "BIT NULL")
            CriaCampo("EscalaoAbonoFamilia", "S_Escaloes", "INT NULL")
            CriaCampo("NaoAtribuirAse", "S_Candidaturas", "BIT NULL")
            CriaCampo("EscAbonoFamilia", "S_Candidaturas", "INT NULL")
            CriaCampo("MatriculaInovarAlunos", "S_Candidaturas", "BIT NULL")
            CriaCampo("MatriculaInovarProfissional", "S_Candidaturas", "BIT NULL")
            CriaCampo("MatriculaInovarEFA", "S_Candidaturas", "BIT NULL")

            CriaTabela("S_CandidaturasNEE")
            CriaTabela("S_BolsaMerito")
            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_030", ex.Message)
        End Try

    End Function

    Private Function Actualiza_2011_10_28() As Boolean
        Try

            CriaTabela("D_AnoEconomico")
            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_031", ex.Message)
        End Try
    End Function

    Private Function Actualiza_2011_11_02() As Boolean
        Try

            CriaTabela("E_Sector")
            CriaTabela("P_Produto")
            CriaTabela("P_ProdutoConfiguracao")
            CriaTabela("P_ProdutoComposto")
            CriaTabela("P_ProdutoFornecedor")
            CriaTabela("P_ProdutoArmazem")

            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_032", ex.Message)
        End Try
    End Function

    Private Function Actualiza_2011_11_08() As Boolean
        Try

            CriaTabela("D_AnoEconomicoSaldoInicial")
            CriaTabela("D_Trimestre")
            CriaTabela("D_AnoEconomicoTrimestre")
            CriaTabela("D_AnoEconomicoMes")

            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_033", ex.Message)
        End Try
    End Function

    Private Function Actualiza_2011_11_16() As Boolean
        Try

            CriaTabela("LE_LeiteEscolar")
            CriaTabela("LE_LeiteEscolarDiario")
            CriaTabela("LE_LeiteEscolarMensal")

            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_034", ex.Message)
        End Try
    End Function

    Private Function Actualiza_2011_11_22() As Boolean
        Try

            ' AlterarTamanhoCampoNaTabela takes the table first and the column second, which is
            ' the reverse of CriaCampo's argument order. Swapping them would target a table named
            ' "Ano".
            AlterarTamanhoCampoNaTabela("SE_Sinistro", "Ano", "VARCHAR(50) NULL")
            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_035", ex.Message)
        End Try
    End Function

    Private Function Actualiza_2011_11_23() As Boolean
        Try

            CriaTabela("E_ExistenciaFinal")
            CriaTabela("E_ExistenciaFinalProduto")
            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_036", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Has its own log tag, 2009_037, so its failures are told apart from Actualiza_2011_11_23,
    ''' whose tag is 2009_036.
    ''' </summary>
    Private Function Actualiza_2011_11_23_16_33() As Boolean
        Try

            CriaTabela("E_Balanco")
            CriaTabela("E_BalancoValor")
            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_037", ex.Message)
        End Try
    End Function

    Private Function Actualiza_2011_11_24() As Boolean
        Try

            CriaTabela("R_TipoPrato")
            CriaTabela("R_TipoRefeicao")
            CriaTabela("R_TipoEmenta")
            CriaTabela("R_TipoEmentaTipoPrato")
            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_038", ex.Message)
        End Try
    End Function

    Private Function Actualiza_2011_11_29() As Boolean
        Try

            CriaTabela("R_TipoCantina")
            CriaTabela("R_Refeicao")
            CriaTabela("R_RefeicaoDia")
            CriaTabela("R_RefeicaoPratos")
            CriaTabela("R_RefeicaoPratosProdutos")
            CriaTabela("R_RefeicaoSenhas")
            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_039", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Adds Disponivel to S_Escaloes, which already received Continente and EscalaoAbonoFamilia in
    ''' Actualiza_2011_10_17.
    ''' </summary>
    Private Function Actualiza_2011_12_02() As Boolean
        Try

            CriaCampo("Disponivel", "S_Escaloes", "BIT NULL")

            Return True
        Catch ex As Exception
            EscreveLogErro("Actualizacao_2009_040", ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Returns False explicitly from the Catch and True after the Try, which gives the same
    ''' outcomes as the fall-through form above. The two columns are typed "INT" with no NULL
    ''' clause, and the type string reaches CriaCampo as written.
    ''' </summary>
    Private Function Actualiza_2012_01_03() As Boolean
        Try

            CriaCampo("NumeroDeAlunosMatriculadosParaImpressao", "LE_LeiteEscolarRelatorioMensal", "INT")
            CriaCampo("NumeroDeAlunosBeneficiadosParaImpressao", "LE_LeiteEscolarRelatorioMensal", "INT")

        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.041", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_02_03() As Boolean
        Try
            CriaTabela("R_Requisitantes")
            CriaTabela("R_RelacaoNecessidades")
            CriaTabela("R_RelacaoNecessidadesProdutos")

            CriaTabela("E_AnaliseFinanceira")
            CriaTabela("E_AnaliseFinanceiraGlobal")
            CriaTabela("E_AnaliseFinanceiraRefeitorio")
            CriaTabela("E_AnaliseFinanceiraBufete")
            CriaTabela("E_AnaliseFinanceiraLeiteEscolar")
            CriaTabela("E_AnaliseFinanceiraPapelaria")
            CriaTabela("E_AnaliseFinanceiraSeguroEscolar")
            CriaTabela("E_AnaliseFinanceiraAuxiliosEconomicos")


            ' CriaRegistosTabelaIva runs only when CriaTabela("D_IVA") returns True.
            ' D_FormaPagamento and F_TipoMovimentoFolhaCofre below are gated on their CriaTabela
            ' result in the same way.
            If CriaTabela("D_IVA") Then
                CriaRegistosTabelaIva()
            End If

            If CriaTabela("D_FormaPagamento") Then
                CriaRegistosTabelaFormaPagamento()
            End If

            CriaTabela("M_Encargo")
            CriaTabela("M_EncargoProduto")

            CriaTabela("R_ReconciliacaoBancaria")
            CriaTabela("R_ReconciliacaoBancariaDeposito")
            CriaTabela("R_ReconciliacaoBancariaDiferenca")
            CriaTabela("R_ReconciliacaoBancariaMovimento")

            CriaTabela("F_FolhaCofrePrincipal")
            CriaTabela("F_FolhaCofreMovimento")
            CriaTabela("F_FolhaCofreEntrada")
            If CriaTabela("F_TipoMovimentoFolhaCofre") Then
                ' Template for one INSERT: {0} becomes Tipo and {1} becomes Descricao, both placed
                ' inside single quotes. The trailing "; " lets formatted copies be joined into one
                ' batch. For example, ("Pagamento", "Cheque") yields VALUES ('Pagamento',
                ' 'Cheque', 'INOVAR+AZ', GETDATE());
                Dim InsertS As String = "INSERT INTO F_TipoMovimentoFolhaCofre " & _
                                        "(Tipo, Descricao, CreatedBy, CreatedOn) " &
                                        "VALUES ('{0}', '{1}', 'INOVAR+AZ', GETDATE()); "
                ' Builds eleven rows in one string: four Entrada, two Depósito, three Pagamento
                ' and two Levantamento. "Cheque" and "Transferência Bancária" each appear under
                ' two Tipo values, so rows are told apart only by Tipo and Descricao together. No
                ' description here contains a single quote; one with an apostrophe would close its
                ' literal early and break the batch.
                Dim InsertSql As String = String.Format(InsertS, "Entrada", "Transferência DRE") & _
                                        String.Format(InsertS, "Entrada", "Folha de Caixa Diária") & _
                                         String.Format(InsertS, "Entrada", "Transferência das Autarquias (Refeitório)") & _
                                          String.Format(InsertS, "Entrada", "Receitas POPH (Refeitório)") & _
                                        String.Format(InsertS, "Depósito", "Depósito Bancário") & _
                                        String.Format(InsertS, "Depósito", "Transferência Bancária") & _
                                        String.Format(InsertS, "Pagamento", "Numerário") & _
                                        String.Format(InsertS, "Pagamento", "Transferência Bancária") & _
                                        String.Format(InsertS, "Pagamento", "Cheque") & _
                                        String.Format(InsertS, "Levantamento", "Cheque") & _
                                        String.Format(InsertS, "Levantamento", "Talão de Levantamento")

                ' The whole eleven-statement batch goes to the Gallerex connection in one
                ' ExecuteSQL call.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, InsertSql)

            End If

            ' {0} is the column name. String.Format(UpdateS, "SaldoInicialDebito") gives UPDATE
            ' D_AnoEconomico SET SaldoInicialDebito = 0, ModifiedBy = 'INOVAR+AZ', ModifiedOn =
            ' GETDATE(). Having no WHERE clause, it sets every existing row.
            Dim UpdateS As String = "UPDATE D_AnoEconomico SET {0} = 0, ModifiedBy = 'INOVAR+AZ', ModifiedOn = GETDATE()"

            ' Each reset runs only when its own CriaCampo returns True, so one column can be
            ' zeroed without the other.
            If CriaCampo("SaldoInicialDebito", "D_AnoEconomico", "FLOAT NULL") Then
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, String.Format(UpdateS, "SaldoInicialDebito"))
            End If
            If CriaCampo("SaldoInicialCredito", "D_AnoEconomico", "FLOAT NULL") Then
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, String.Format(UpdateS, "SaldoInicialCredito"))
            End If

            ' The two MISI export tables are requested again in Actualiza_2012_03_15.
            CriaTabela("D_ExportacaoMISI")
            CriaTabela("D_ExportacaoMISILOG")

        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.042", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Requests the same two tables as the end of Actualiza_2012_02_03, in the same order, under
    ''' its own log tag.
    ''' </summary>
    Private Function Actualiza_2012_03_15() As Boolean
        Try
            CriaTabela("D_ExportacaoMISI")
            CriaTabela("D_ExportacaoMISILOG")
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.043", ex.Message)
            Return False
        End Try
        Return True
    End Function


    Private Function Actualiza_2012_03_16() As Boolean
        Try
            CriaCampo("Activo", "R_Requisitantes", "BIT")
            CriaCampo("FK_Escola", "R_Requisitantes", "INT")
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.044", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_03_17() As Boolean
        Try
            CriaCampo("DataDiferenca", "R_ReconciliacaoBancariaDiferenca", "DATETIME")
            CriaCampo("DataAnulacaoDiferenca", "R_ReconciliacaoBancariaDiferenca", "DATETIME")
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.045", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_03_23() As Boolean
        Try
            CriaCampo("DataMovimento", "F_FolhaCofreMovimento", "DATETIME")
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.046", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_04_09() As Boolean
        Try
            CriaCampo("FK_FolhaCofreMovimento", "M_Encargo", "INT")
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.047", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_07_03() As Boolean
        Try
            CriaCampo("NumeroDeCompromisso", "M_Encargo", "INT NULL")
            CriaCampo("DataDeCompromisso", "M_Encargo", "Datetime NULL")
            ' Creates the "Requisitante" user type that Actualiza_2012_08_01 renames to "Bufete".
            CriaNovoTipoUtilizadorPrograma("Requisitante")
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.048", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_07_04() As Boolean
        Try
            CriaCampo("Fk_FolhaCofre", "M_Encargo", "INT NULL")
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.049", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_07_23() As Boolean
        Try
            CriaCampo("DataUltimaAlteracao", "S_Candidaturas", "Datetime NULL")
            CriaCampo("ObservacoesAlteracao", "S_Candidaturas", "VARCHAR(500) NULL")

        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.050", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_07_24() As Boolean
        Try
            CriaCampo("FK_ProdutoOutroPrograma", "P_Produto", "INT NULL")

        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.051", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Has no Try block, so an exception from any of the four calls stops the rest and goes to the
    ''' caller, and as a Sub it returns no success flag. The first call renames "Requisitante" from
    ''' Actualiza_2012_07_03 to "Bufete". The literal 5 is passed unchanged, as in every
    ''' UpadateTipoUtilizador call in this class.
    ''' </summary>
    Private Sub Actualiza_2012_08_01()
        UpadateTipoUtilizador("Requisitante", "Bufete", 5)
        CriaNovoTipoUtilizadorPrograma("Papelaria")
        CriaNovoTipoUtilizadorPrograma("Refeitório")
        CriaNovoTipoUtilizadorPrograma("Leite Escolar")
    End Sub

    ''' <summary>
    ''' The two T_Passe columns are added before the legacy tables are read and dropped.
    ''' </summary>
    Private Function Actualiza_2012_08_02() As Boolean
        Try
            CriaCampo("SubSector", "E_Sector", "VARCHAR(20) NULL")

            CriaCampo("Fk_EmpresaTransportadora", "T_Passe", "INT NULL")
            CriaCampo("Fk_LocalEntrada", "T_Passe", "INT NULL")

            ' Both legacy tables must exist; if either is missing, nothing is gathered and nothing
            ' is dropped. ReuneInformacaoPasse is called while both tables still exist, and the
            ' DROP statements come only after it returns.
            If VerificaExisteTabela("T_FichaTransporteEmpresa") AndAlso _
                VerificaExisteTabela("T_FichaTransporteEmpresaEntrada") Then
                ReuneInformacaoPasse()
                ' The two drops are separate statements. If the second fails after the first
                ' succeeded, the step logs and returns False with T_FichaTransporteEmpresa already
                ' gone. On a later run the AndAlso check is then False, so neither
                ' ReuneInformacaoPasse nor the second DROP runs.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, "DROP TABLE T_FichaTransporteEmpresa")
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, "DROP TABLE T_FichaTransporteEmpresaEntrada")
            End If
        Catch ex As Exception
            EscreveLogErro("GALLEREX - 2009.053", ex.Message)
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Adds three FLOAT NULL columns to D_AnoLectivo. With no Try, a failure goes straight to the
    ''' caller.
    ''' </summary>
    Private Sub Actualiza_2012_08_03()
        CriaCampo("BolsaMeritoP1", "D_AnoLectivo", "FLOAT NULL")
        CriaCampo("BolsaMeritoP2", "D_AnoLectivo", "FLOAT NULL")
        CriaCampo("BolsaMeritoP3", "D_AnoLectivo", "FLOAT NULL")
    End Sub
    ''' <summary>
    ''' Adds three INT NULL columns to S_BolsaMerito, the table created in Actualiza_2011_10_17.
    ''' </summary>
    Private Sub Actualiza_2012_08_04()
        CriaCampo("FK_Encargo1P", "S_BolsaMerito", "INT NULL")
        CriaCampo("FK_Encargo2P", "S_BolsaMerito", "INT NULL")
        CriaCampo("FK_Encargo3P", "S_BolsaMerito", "INT NULL")

    End Sub

    Private Sub Actualiza_2012_08_05()
        'Altera o tamanho de campos e insere os dados dos sub setores
        AlterarTamanhoCampoNaTabela("E_Sector", "SubSector", "VARCHAR(20)")
        ' Runs after the column redefinition, and UpdateValoresSubSector follows
        ' CriaRegistosSubSectores. SubSector was first added in Actualiza_2012_08_02 as
        ' VARCHAR(20) NULL and is redefined here as VARCHAR(20) with no NULL clause.
        CriaRegistosSubSectores()
        UpdateValoresSubSector()
    End Sub

    ''' <summary>
    ''' Completes a chain of renames: "Requisitante" from Actualiza_2012_07_03 became "Bufete" in
    ''' Actualiza_2012_08_01 and becomes "Requisitante-Bufete" here. "Papelaria", "Refeitório" and
    ''' "Leite Escolar", created in Actualiza_2012_08_01, get the same "Requisitante-" prefix. Each
    ''' first argument is the name the earlier step left behind, so the order of the steps matters.
    ''' </summary>
    Private Sub Actualiza_2012_08_06()
        'Mudar nome do tipo de utilizador de Requisitante para Requisitante-Bufete 
        UpadateTipoUtilizador("Bufete", "Requisitante-Bufete", 5)
        UpadateTipoUtilizador("Papelaria", "Requisitante-Papelaria", 5)
        UpadateTipoUtilizador("Refeitório", "Requisitante-Refeitório", 5)
        UpadateTipoUtilizador("Leite Escolar", "Requisitante-Leite Escolar", 5)

        CriaNovoTipoUtilizadorPrograma("Tesoureiro")
    End Sub

    Private Sub Actualiza_2012_08_08()
        CriaNovoTipoUtilizadorPrograma("Economato")
        CriaNovoTipoUtilizadorPrograma("Contabilidade")
    End Sub
    ''' <summary>
    ''' The year 2012 is passed as a literal to CopiaEscaloesAnoLectivoAnteriorPara.
    ''' T_EmpresaLocalEntrada is created after T_Empresa and T_LocalEntrada, which come from
    ''' Actualiza_2010_01_01 and Actualiza_2011_09_05.
    ''' </summary>
    Private Sub Actualiza_2012_08_27()
        CriaNovoTipoUtilizadorPrograma("Requisitante-AED")
        CopiaEscaloesAnoLectivoAnteriorPara(2012)
        CriaTabela("T_EmpresaLocalEntrada")
    End Sub

    ''' <summary>
    ''' RemoveRequisitantesTipoZero is called before AlteraEscaloes, and neither call's result is
    ''' checked.
    ''' </summary>
    Private Sub Actualiza_2012_08_28()
        RemoveRequisitantesTipoZero()


        AlteraEscaloes()


    End Sub


    Private Sub Actualiza_2012_08_31()
        CriaTabela("D_Armazem")
        CriaTabela("D_TipoMovimentoProduto")
        CriaTabela("P_ProdutoEntrada")
        CriaTabela("P_ProdutoSaida")
    End Sub

    ''' <summary>
    ''' CriaBonificacoesEscaloes2011_2012 runs only when VerificaExisteBonificacoesEscaloes2012
    ''' returns True; otherwise this step does nothing.
    ''' </summary>
    Private Sub Actualiza_2012_09_04()
        If VerificaExisteBonificacoesEscaloes2012() Then
            CriaBonificacoesEscaloes2011_2012()
        End If
    End Sub
    Private Sub Actualiza_2012_09_05()
        ' D_Armazem is the table created in Actualiza_2012_08_31. The UPDATE has no WHERE clause,
        ' so when CriaCampo returns True, every existing row gets PodeApagar = 0. When it returns
        ' False, no rows are touched.
        If CriaCampo("PodeApagar", "D_Armazem", "bit") Then
            Dim Sql As String = "UPDATE  D_Armazem SET PodeApagar = 0 "

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, Sql)
        End If
    End Sub

    Private Sub Actualiza_2012_09_06()
        ' This raw CREATE TABLE bypasses CriaTabela, so the existence check is what stops a second
        ' run from failing on a table SQL Server already has. The table gets a single TINYINT
        ' column, ID.
        If Not VerificaExisteTabela("_NomeBdAsEscolar") Then
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, "CREATE TABLE [dbo].[_NomeBdAsEscolar] (ID TINYINT)")
        End If
    End Sub

    Private Sub Actualiza_2012_09_07()
        ' Maps each column name to its SQL type for the CriaTabela overload that takes a column
        ' list. Assigning through the indexer adds a key or replaces an existing one, so repeating
        ' a column name keeps only the last type given.
        Dim c As New System.Collections.Generic.Dictionary(Of String, String)
        c("FK_ProdutoEntrada") = "INT NULL"
        c("FK_Armazem") = "INT NULL"
        c("QuantidadeEntrada") = "FLOAT NULL"
        ' The three columns name P_ProdutoEntrada and D_Armazem, which were created in
        ' Actualiza_2012_08_31.
        CriaTabela("P_EntradaProdutoArmazem", c)
    End Sub

End Class
End Namespace
