' Holds the name of every table in this data layer as a shared string field of the Tables
' structure, so callers can write Tables.Cargo instead of typing "C_Cargo". Each value begins with
' a prefix ending in an underscore, and the fields are grouped by that prefix in the order C_, D_,
' E_, F_, LE_, M_, ME_, P_, R_, S_, SE_ and T_. No instance of Tables is needed to read a name.
' The fields are Shared but neither ReadOnly nor Const, so an assignment anywhere in the process
' changes the name that every later reader gets.
Namespace LorroTix.DALSASE
    Public Structure Tables
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one non-shared field or event, so
        ''' this private instance field is what lets the structure compile. Removing it while the
        ''' rest stays Shared would break the build.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' C_ group. Field names do not always equal the value minus its prefix. For example,
        ''' CargoContaGerencium holds "C_CargoContaGerencia" and ContaGerenciaSectore holds
        ''' "C_ContaGerenciaSectores". To find the field for a known table, search by the string
        ''' value rather than by rebuilding the name.
        ''' </summary>
        Public Shared Cargo As String = "C_Cargo"
        Public Shared CargoContaGerencium As String = "C_CargoContaGerencia"
        Public Shared ContaGerencium As String = "C_ContaGerencia"
        Public Shared ContaGerenciaSectore As String = "C_ContaGerenciaSectores"
        ''' <summary>
        ''' D_ group. Several values differ from their field names in plural or case. Alinea holds
        ''' "D_Alineas", AnoEconomicoMe holds "D_AnoEconomicoMes", Configuraco holds
        ''' "D_Configuracoes", and Dre and Iva hold the upper-case "D_DRE" and "D_IVA". Code that
        ''' compares names with a case-sensitive match must use the value, not the field name.
        ''' </summary>
        Public Shared Alinea As String = "D_Alineas"
        Public Shared AnoEconomico As String = "D_AnoEconomico"
        Public Shared AnoEconomicoMe As String = "D_AnoEconomicoMes"
        Public Shared AnoEconomicoSaldoInicial As String = "D_AnoEconomicoSaldoInicial"
        Public Shared AnoEconomicoTrimestre As String = "D_AnoEconomicoTrimestre"
        Public Shared AnoLectivo As String = "D_AnoLectivo"
        Public Shared Armazem As String = "D_Armazem"
        Public Shared ArmazemLeiteEscolarUtilizador As String = "D_ArmazemLeiteEscolarUtilizador"
        Public Shared Configuraco As String = "D_Configuracoes"
        Public Shared Dre As String = "D_DRE"
        Public Shared ExportacaoMISI As String = "D_ExportacaoMISI"
        Public Shared ExportacaoMISILOG As String = "D_ExportacaoMISILOG"
        Public Shared FormaPagamento As String = "D_FormaPagamento"
        Public Shared Iva As String = "D_IVA"
        Public Shared LicencaWeb As String = "D_LicencaWeb"
        Public Shared LigacaoArmazemSige As String = "D_LigacaoArmazemSige"
        Public Shared Log As String = "D_Log"
        Public Shared LogVersao As String = "D_LogVersao"
        Public Shared RunStartTask As String = "D_RunStartTask"
        Public Shared TipoMovimentoProduto As String = "D_TipoMovimentoProduto"
        Public Shared Trimestre As String = "D_Trimestre"
        Public Shared Versao As String = "D_Versao"
        ''' <summary>
        ''' E_ group. BolsasMerito here holds "E_BolsasMerito", which is a different table from
        ''' BolsaMerito in the S_ group ("S_BolsaMerito"). The two field names differ by a single
        ''' letter, so pick the one whose prefix matches the intended table.
        ''' AnaliseFinanceiraPapelarium holds "E_AnaliseFinanceiraPapelaria".
        ''' </summary>
        Public Shared AlunosASE As String = "E_AlunosASE"
        Public Shared AlunosDeficiente As String = "E_AlunosDeficientes"
        Public Shared AlunosTransportado As String = "E_AlunosTransportados"
        Public Shared AnaliseFinanceira As String = "E_AnaliseFinanceira"
        Public Shared AnaliseFinanceiraAuxiliosEconomico As String = "E_AnaliseFinanceiraAuxiliosEconomicos"
        Public Shared AnaliseFinanceiraBufete As String = "E_AnaliseFinanceiraBufete"
        Public Shared AnaliseFinanceiraGlobal As String = "E_AnaliseFinanceiraGlobal"
        Public Shared AnaliseFinanceiraLeiteEscolar As String = "E_AnaliseFinanceiraLeiteEscolar"
        Public Shared AnaliseFinanceiraPapelarium As String = "E_AnaliseFinanceiraPapelaria"
        Public Shared AnaliseFinanceiraRefeitorio As String = "E_AnaliseFinanceiraRefeitorio"
        Public Shared AnaliseFinanceiraSeguroEscolar As String = "E_AnaliseFinanceiraSeguroEscolar"
        Public Shared Balanco As String = "E_Balanco"
        Public Shared BalancoValor As String = "E_BalancoValor"
        Public Shared BolsasMerito As String = "E_BolsasMerito"
        Public Shared DisponibilidadeSectorAnoEconomico As String = "E_DisponibilidadeSectorAnoEconomico"
        Public Shared ExistenciaArmazem As String = "E_ExistenciaArmazem"
        Public Shared ExistenciaFinal As String = "E_ExistenciaFinal"
        Public Shared ExistenciaFinalProduto As String = "E_ExistenciaFinalProduto"
        Public Shared Sector As String = "E_Sector"
        Public Shared SubsidiosEstudo As String = "E_SubsidiosEstudo"
        ''' <summary>
        ''' F_ group. Each field name here is exactly its value without the "F_" prefix. For
        ''' example, FolhaCofreEntrada holds "F_FolhaCofreEntrada".
        ''' </summary>
        Public Shared FolhaCofreEntrada As String = "F_FolhaCofreEntrada"
        Public Shared FolhaCofreMovimento As String = "F_FolhaCofreMovimento"
        Public Shared FolhaCofrePrincipal As String = "F_FolhaCofrePrincipal"
        Public Shared TipoMovimentoFolhaCofre As String = "F_TipoMovimentoFolhaCofre"
        ''' <summary>
        ''' LE_ group. The prefix has two letters, so stripping a fixed single character plus
        ''' underscore would give wrong names. For example, LeiteEscolarDiario holds
        ''' "LE_LeiteEscolarDiario", and removing two characters would leave "_LeiteEscolarDiario".
        ''' </summary>
        Public Shared LeiteEscolar As String = "LE_LeiteEscolar"
        Public Shared LeiteEscolarDiario As String = "LE_LeiteEscolarDiario"
        Public Shared LeiteEscolarMensal As String = "LE_LeiteEscolarMensal"
        Public Shared LeiteEscolarRelatorioDiario As String = "LE_LeiteEscolarRelatorioDiario"
        Public Shared LeiteEscolarRelatorioMensal As String = "LE_LeiteEscolarRelatorioMensal"
        Public Shared LeiteEscolarTransferido As String = "LE_LeiteEscolarTransferido"
        ''' <summary>
        ''' M_ group. Its values sort apart from the two-letter ME_ group that follows, even though
        ''' both start with M. Code that selects tables by prefix should include the underscore,
        ''' matching "M_" rather than "M", so that the ME_ tables are not picked up as well.
        ''' </summary>
        Public Shared Encargo As String = "M_Encargo"
        Public Shared EncargoProduto As String = "M_EncargoProduto"
        Public Shared EncargoProdutoRelNecessidadesProduto As String = "M_EncargoProdutoRelNecessidadesProduto"
        Public Shared MovimentoEncargoProduto As String = "M_MovimentoEncargoProduto"
        Public Shared MovimentoEncargoProdutoArmazem As String = "M_MovimentoEncargoProdutoArmazem"
        Public Shared Recibo As String = "M_Recibo"
        ''' <summary>
        ''' ME_ group. DistribuicaoManuaisPorEscalo holds "ME_DistribuicaoManuaisPorEscaloes", so
        ''' this field name drops the plural ending of its value.
        ''' </summary>
        Public Shared DistribuicaoManuaisPorEscalo As String = "ME_DistribuicaoManuaisPorEscaloes"
        Public Shared EstadoManual As String = "ME_EstadoManual"
        Public Shared ManualEscolar_Unused As String = "ME_ManualEscolar_Unused"
        Public Shared ManualEscolarAluno As String = "ME_ManualEscolarAluno"
        Public Shared RegistoManualEntradaSaida As String = "ME_RegistoManualEntradaSaida"
        ''' <summary>
        ''' P_ group. Each field name here matches its value after "P_". Produto, ProdutoEntrada and
        ''' ProdutoSaida are distinct tables that share the "P_Produto" stem. A starts-with match on
        ''' "P_Produto" would therefore select every table in this group except
        ''' EntradaProdutoArmazem.
        ''' </summary>
        Public Shared EntradaProdutoArmazem As String = "P_EntradaProdutoArmazem"
        Public Shared Produto As String = "P_Produto"
        Public Shared ProdutoArmazem As String = "P_ProdutoArmazem"
        Public Shared ProdutoComposto As String = "P_ProdutoComposto"
        Public Shared ProdutoConfiguracao As String = "P_ProdutoConfiguracao"
        Public Shared ProdutoEntrada As String = "P_ProdutoEntrada"
        Public Shared ProdutoFornecedor As String = "P_ProdutoFornecedor"
        Public Shared ProdutoSaida As String = "P_ProdutoSaida"
        ''' <summary>
        ''' R_ group, the largest. Several field names drop or alter the ending of their value.
        ''' CustoRefeicaoDiarium holds "R_CustoRefeicaoDiaria", ReconciliacaoBancarium holds
        ''' "R_ReconciliacaoBancaria", RefeicaoDium holds "R_RefeicaoDia", and Requisitante holds
        ''' "R_Requisitantes".
        ''' </summary>
        Public Shared CustoRefeicaoDiarium As String = "R_CustoRefeicaoDiaria"
        Public Shared CustoRefeicaoMensal As String = "R_CustoRefeicaoMensal"
        Public Shared FacturaDeRequisicaoPorSinistro As String = "R_FacturaDeRequisicaoPorSinistro"
        Public Shared Mod3DRE As String = "R_Mod3DRE"
        Public Shared Mod3DREBufete As String = "R_Mod3DREBufete"
        Public Shared Mod3DRERefeitorio As String = "R_Mod3DRERefeitorio"
        Public Shared Mod3DRESuplemento As String = "R_Mod3DRESuplementos"
        Public Shared ReconciliacaoBancarium As String = "R_ReconciliacaoBancaria"
        Public Shared ReconciliacaoBancariaDeposito As String = "R_ReconciliacaoBancariaDeposito"
        Public Shared ReconciliacaoBancariaDiferenca As String = "R_ReconciliacaoBancariaDiferenca"
        Public Shared ReconciliacaoBancariaMovimento As String = "R_ReconciliacaoBancariaMovimento"
        Public Shared Refeicao As String = "R_Refeicao"
        Public Shared RefeicaoDium As String = "R_RefeicaoDia"
        Public Shared RefeicaoPrato As String = "R_RefeicaoPratos"
        Public Shared RefeicaoPratosProduto As String = "R_RefeicaoPratosProdutos"
        Public Shared RefeicaoPratosSige As String = "R_RefeicaoPratosSige"
        Public Shared RefeicaoSenha As String = "R_RefeicaoSenhas"
        Public Shared RefeicaoSenhasSige As String = "R_RefeicaoSenhasSige"
        Public Shared RelacaoNecessidade As String = "R_RelacaoNecessidades"
        Public Shared RelacaoNecessidadesProduto As String = "R_RelacaoNecessidadesProdutos"
        Public Shared RequisicaoPorSinistro As String = "R_RequisicaoPorSinistro"
        Public Shared Requisitante As String = "R_Requisitantes"
        Public Shared Suplemento As String = "R_Suplementos"
        Public Shared SuplementosAluno As String = "R_SuplementosAlunos"
        Public Shared TipoCantina As String = "R_TipoCantina"
        Public Shared TipoEmentum As String = "R_TipoEmenta"
        Public Shared TipoEmentaTipoPrato As String = "R_TipoEmentaTipoPrato"
        Public Shared TipoPrato As String = "R_TipoPrato"
        Public Shared TipoRefeicao As String = "R_TipoRefeicao"
        ''' <summary>
        ''' S_ group. Bonificaco holds "S_Bonificacoes" and Escalo holds "S_Escaloes". However,
        ''' BonificacoesEscalo holds "S_BonificacoesEscaloes" and EscaloesGallerexSige holds
        ''' "S_EscaloesGallerexSige", keeping the plural in the field name. A name derived from one
        ''' field cannot be assumed to follow the pattern of its neighbours.
        ''' </summary>
        Public Shared BolsaMerito As String = "S_BolsaMerito"
        Public Shared BolsaMeritoCompromisso As String = "S_BolsaMeritoCompromisso"
        Public Shared Bonificaco As String = "S_Bonificacoes"
        Public Shared BonificacoesEscalo As String = "S_BonificacoesEscaloes"
        Public Shared Candidatura As String = "S_Candidaturas"
        Public Shared CandidaturasAgregado As String = "S_CandidaturasAgregado"
        Public Shared CandidaturasAlinea As String = "S_CandidaturasAlineas"
        Public Shared CandidaturasLog As String = "S_CandidaturasLog"
        Public Shared CandidaturasNEE As String = "S_CandidaturasNEE"
        Public Shared ContaCorrenteOutraBonificacao As String = "S_ContaCorrenteOutraBonificacao"
        Public Shared Escalo As String = "S_Escaloes"
        Public Shared EscaloesGallerexSige As String = "S_EscaloesGallerexSige"
        Public Shared MovimentosContaCorrente As String = "S_MovimentosContaCorrente"
        Public Shared ObservacoesComunicado As String = "S_ObservacoesComunicado"
        Public Shared VisitasEstudo As String = "S_VisitasEstudo"
        ''' <summary>
        ''' SE_ group, whose two-letter prefix also begins with S. Matching on "S_" alone would not
        ''' pick these up, because the third character here is "E", not the underscore.
        ''' SinistroAtropelamentoDetalhe holds "SE_SinistroAtropelamentoDetalhes".
        ''' </summary>
        Public Shared AlunosSeguroViagem As String = "SE_AlunosSeguroViagem"
        Public Shared SeguroViagem As String = "SE_SeguroViagem"
        Public Shared Sinistro As String = "SE_Sinistro"
        Public Shared SinistroAcompanhamentoAluno As String = "SE_SinistroAcompanhamentoAluno"
        Public Shared SinistroAtropelamentoDetalhe As String = "SE_SinistroAtropelamentoDetalhes"
        Public Shared SinistroCausaAcidente As String = "SE_SinistroCausaAcidente"
        Public Shared SinistroLocalAcindente As String = "SE_SinistroLocalAcindente"
        Public Shared SinistroLocalizacaoLesao As String = "SE_SinistroLocalizacaoLesao"
        Public Shared SinistroNormalDetalhe As String = "SE_SinistroNormalDetalhes"
        Public Shared SinistroResponsabilidadeAcidente As String = "SE_SinistroResponsabilidadeAcidente"
        Public Shared TipoDiscriminacaoDespesa As String = "SE_TipoDiscriminacaoDespesa"
        Public Shared TipoEncaminhamento As String = "SE_TipoEncaminhamento"
        ''' <summary>
        ''' T_ group, which ends the list. Each field name here matches its value after "T_". For
        ''' example, PasseTipoPasseTransportadora holds "T_PasseTipoPasseTransportadora", a separate
        ''' table from PasseTipoPasse ("T_PasseTipoPasse").
        ''' </summary>
        Public Shared BilheteTransporte As String = "T_BilheteTransporte"
        Public Shared DetalhesCircuito As String = "T_DetalhesCircuito"
        Public Shared DetalhesLocalidade As String = "T_DetalhesLocalidade"
        Public Shared Empresa As String = "T_Empresa"
        Public Shared EmpresaLocalEntrada As String = "T_EmpresaLocalEntrada"
        Public Shared FichaTransporte As String = "T_FichaTransporte"
        Public Shared GestorTransporte As String = "T_GestorTransporte"
        Public Shared LocalEntrada As String = "T_LocalEntrada"
        Public Shared MesOperacional As String = "T_MesOperacional"
        Public Shared Passe As String = "T_Passe"
        Public Shared PasseTipoPasse As String = "T_PasseTipoPasse"
        Public Shared PasseTipoPasseTransportadora As String = "T_PasseTipoPasseTransportadora"
        Public Shared SenhaPassCarreiraPublica As String = "T_SenhaPassCarreiraPublica"
        Public Shared SenhaPassCircuito As String = "T_SenhaPassCircuito"
        Public Shared TipoBilhete As String = "T_TipoBilhete"
        Public Shared TipoCircuito As String = "T_TipoCircuito"
        Public Shared TipoPasse As String = "T_TipoPasse"
        Public Shared TipoTransporte As String = "T_TipoTransporte"
    End Structure
End Namespace
