Imports SubSonic

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' A class which holds the various TableSchema.Table objects
    ''' </summary>
    Public Class Schema

#Region " Table Schemas "

        ''' <summary>
        ''' Every property here asks DataService for the schema on each read, by table name and
        ''' provider name, and keeps nothing in this class. The provider name must stay equal to the
        ''' one DB uses. Property names drop the table prefix, so Cargo reads C_Cargo. The prefix
        ''' decides the order of the list.
        ''' </summary>
        Public Shared ReadOnly Property Cargo() As TableSchema.Table
            Get
                ' Shared ReadOnly lets callers write Schema.Cargo without creating an instance.
                ' Here the table name loses only its C_ prefix. The four C_ properties run in
                ' alphabetical order of table name: Cargo, CargoContaGerencia, ContaGerencia,
                ' ContaGerenciaSectores.
                Return DataService.GetSchema("C_Cargo", "SubSonicProviderGallerex")
            End Get
        End Property

#Region " CargoContaGerencium "
        ''' <summary>
        ''' The Region around this single property only folds it in the editor. It has no effect on
        ''' the compiled class, so it can be removed or widened freely.
        ''' </summary>
        Public Shared ReadOnly Property CargoContaGerencium() As TableSchema.Table
            Get
                ' The property ends in -um while the table ends in -a. When tracing a table,
                ' search for the quoted name rather than the property name.
                Return DataService.GetSchema("C_CargoContaGerencia", "SubSonicProviderGallerex")
            End Get
        End Property
#End Region

        ''' <summary>
        ''' C_ContaGerencia becomes ContaGerencium by the same a-to-um step as CargoContaGerencium
        ''' above. The two properties therefore differ only by the leading Cargo, just as their
        ''' tables do.
        ''' </summary>
        Public Shared ReadOnly Property ContaGerencium() As TableSchema.Table
            Get
                Return DataService.GetSchema("C_ContaGerencia", "SubSonicProviderGallerex")
            End Get
        End Property

        ''' <summary>
        ''' Here the trailing s of Sectores is dropped while Gerencia in the middle keeps its a. The
        ''' um form appears where Gerencia is the last word, as in ContaGerencium.
        ''' </summary>
        Public Shared ReadOnly Property ContaGerenciaSectore() As TableSchema.Table
            Get
                Return DataService.GetSchema("C_ContaGerenciaSectores", "SubSonicProviderGallerex")
            End Get
        End Property

        ''' <summary>
        ''' D_Alineas becomes Alinea by losing its final s. The D_ group that starts here runs
        ''' alphabetically by table name, from D_Alineas down to D_Versao, so a new D_ property
        ''' belongs at its sorted place.
        ''' </summary>
        Public Shared ReadOnly Property Alinea() As TableSchema.Table
            Get
                Return DataService.GetSchema("D_Alineas", "SubSonicProviderGallerex")
            End Get
        End Property

        ''' <summary>
        ''' Nothing in D_AnoEconomico is reshaped, so the property is the bare table name. The three
        ''' properties that follow extend this name with Mes, SaldoInicial and Trimestre, and each
        ''' names its own table.
        ''' </summary>
        Public Shared ReadOnly Property AnoEconomico() As TableSchema.Table
            Get
                Return DataService.GetSchema("D_AnoEconomico", "SubSonicProviderGallerex")
            End Get
        End Property

        ''' <summary>
        ''' AnoEconomicoMe reads D_AnoEconomicoMes. The trailing s was dropped from the property
        ''' name; it is not a separate table.
        ''' </summary>
        Public Shared ReadOnly Property AnoEconomicoMe() As TableSchema.Table
            Get
                ' Each AnoEconomico property passes its own full table string to GetSchema. None
                ' of them builds its name from the AnoEconomico property.
                Return DataService.GetSchema("D_AnoEconomicoMes", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AnoEconomicoSaldoInicial() As TableSchema.Table
            Get
                ' SaldoInicial ends in l with no plural to drop, so the table string after D_ and
                ' the property name are identical.
                Return DataService.GetSchema("D_AnoEconomicoSaldoInicial", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AnoEconomicoTrimestre() As TableSchema.Table
            Get
                ' D_AnoEconomicoTrimestre and D_Trimestre, which the Trimestre property reads
                ' further down, are two distinct strings and so two distinct schema lookups.
                Return DataService.GetSchema("D_AnoEconomicoTrimestre", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivo() As TableSchema.Table
            Get
                ' D_AnoLectivo sorts after every D_AnoEconomico name and before D_Armazem, which
                ' fixes its position in the D_ run.
                Return DataService.GetSchema("D_AnoLectivo", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Armazem() As TableSchema.Table
            Get
                ' Armazem also appears inside D_ArmazemLeiteEscolarUtilizador,
                ' D_LigacaoArmazemSige, E_ExistenciaArmazem, M_MovimentoEncargoProdutoArmazem,
                ' P_EntradaProdutoArmazem and P_ProdutoArmazem. Each of those has its own property
                ' and its own string.
                Return DataService.GetSchema("D_Armazem", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ArmazemLeiteEscolarUtilizador() As TableSchema.Table
            Get
                ' The long table name has no trailing s, so it passes into the property unchanged
                ' after the D_ prefix.
                Return DataService.GetSchema("D_ArmazemLeiteEscolarUtilizador", "SubSonicProviderGallerex")
            End Get
        End Property

        ''' <summary>
        ''' Configuraco reads D_Configuracoes. The property name is shortened from the table's
        ''' plural, so the two do not match letter for letter.
        ''' </summary>
        Public Shared ReadOnly Property Configuraco() As TableSchema.Table
            Get
                ' Worked through: D_Configuracoes loses D_, then its final oes becomes o, giving
                ' Configuraco. S_Bonificacoes and S_Escaloes go through the same two steps to
                ' become Bonificaco and Escalo.
                Return DataService.GetSchema("D_Configuracoes", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Dre() As TableSchema.Table
            Get
                ' Dre comes from D_DRE by lowering all but the first letter of the all-capital
                ' name. Iva, from D_IVA below, is formed the same way.
                Return DataService.GetSchema("D_DRE", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ExportacaoMISI() As TableSchema.Table
            Get
                ' Unlike Dre and Iva, the capitals in ExportacaoMISI are kept as they are. The
                ' casing of a property cannot be inferred from one rule, so compare it against the
                ' quoted string.
                Return DataService.GetSchema("D_ExportacaoMISI", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ExportacaoMISILOG() As TableSchema.Table
            Get
                ' ExportacaoMISILOG is a separate string from ExportacaoMISI, differing only by
                ' the LOG suffix, and it keeps every capital letter of the table name.
                Return DataService.GetSchema("D_ExportacaoMISILOG", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property FormaPagamento() As TableSchema.Table
            Get
                ' D_FormaPagamento has no reshaped ending, so the property equals the table name
                ' minus the prefix.
                Return DataService.GetSchema("D_FormaPagamento", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Iva() As TableSchema.Table
            Get
                ' A case-sensitive text search for the property name Iva will not find the table
                ' string D_IVA. Search without case, or for the quoted string.
                Return DataService.GetSchema("D_IVA", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LicencaWeb() As TableSchema.Table
            Get
                ' D_LicencaWeb sorts between D_IVA and D_LigacaoArmazemSige, which is its place in
                ' the alphabetical D_ run.
                Return DataService.GetSchema("D_LicencaWeb", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LigacaoArmazemSige() As TableSchema.Table
            Get
                ' The word Sige here also ends R_RefeicaoPratosSige, R_RefeicaoSenhasSige and
                ' S_EscaloesGallerexSige. All four are separate tables with separate properties.
                Return DataService.GetSchema("D_LigacaoArmazemSige", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Log() As TableSchema.Table
            Get
                ' Log returns the D_Log schema only. D_LogVersao and S_CandidaturasLog are
                ' separate tables, reached through LogVersao and CandidaturasLog.
                Return DataService.GetSchema("D_Log", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LogVersao() As TableSchema.Table
            Get
                ' D_LogVersao and D_Versao are two tables. LogVersao makes its own lookup and does
                ' not go through the Versao property.
                Return DataService.GetSchema("D_LogVersao", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RunStartTask() As TableSchema.Table
            Get
                ' D_RunStartTask keeps its full name after the prefix, since its last word is not
                ' plural.
                Return DataService.GetSchema("D_RunStartTask", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoMovimentoProduto() As TableSchema.Table
            Get
                ' D_TipoMovimentoProduto and F_TipoMovimentoFolhaCofre begin alike but sit in
                ' different prefix groups, so they are far apart in this list.
                Return DataService.GetSchema("D_TipoMovimentoProduto", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Trimestre() As TableSchema.Table
            Get
                ' Trimestre reads the standalone D_Trimestre. It is not the same schema as
                ' AnoEconomicoTrimestre above.
                Return DataService.GetSchema("D_Trimestre", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Versao() As TableSchema.Table
            Get
                ' D_Versao is the last D_ name in alphabetical order, so the E_ group starts right
                ' after it.
                Return DataService.GetSchema("D_Versao", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AlunosASE() As TableSchema.Table
            Get
                ' Alunos keeps its plural here because ASE, not Alunos, is the last word. The
                ' capitals of ASE are also kept in the property name.
                Return DataService.GetSchema("E_AlunosASE", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AlunosDeficiente() As TableSchema.Table
            Get
                ' The property drops the final s of E_AlunosDeficientes, while the leading Alunos
                ' keeps its plural.
                Return DataService.GetSchema("E_AlunosDeficientes", "SubSonicProviderGallerex")
            End Get
        End Property

        ''' <summary>
        ''' Transportados becomes Transportado. SE_AlunosSeguroViagem further down keeps every
        ''' letter because its last word, Viagem, has no plural.
        ''' </summary>
        Public Shared ReadOnly Property AlunosTransportado() As TableSchema.Table
            Get
                Return DataService.GetSchema("E_AlunosTransportados", "SubSonicProviderGallerex")
            End Get
        End Property

        ''' <summary>
        ''' E_AnaliseFinanceira ends in a but keeps it, unlike C_ContaGerencia, so the a-to-um step
        ''' is not applied to every name. The eight AnaliseFinanceira tables begin here and run
        ''' alphabetically.
        ''' </summary>
        Public Shared ReadOnly Property AnaliseFinanceira() As TableSchema.Table
            Get
                Return DataService.GetSchema("E_AnaliseFinanceira", "SubSonicProviderGallerex")
            End Get
        End Property

        ''' <summary>
        ''' Economicos loses its s while Auxilios in front keeps its plural. That turns
        ''' E_AnaliseFinanceiraAuxiliosEconomicos into AnaliseFinanceiraAuxiliosEconomico.
        ''' </summary>
        Public Shared ReadOnly Property AnaliseFinanceiraAuxiliosEconomico() As TableSchema.Table
            Get
                Return DataService.GetSchema("E_AnaliseFinanceiraAuxiliosEconomicos", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AnaliseFinanceiraBufete() As TableSchema.Table
            Get
                ' E_AnaliseFinanceiraBufete passes through unchanged. R_Mod3DREBufete in the R_
                ' group is a separate table that also has Bufete in its name.
                Return DataService.GetSchema("E_AnaliseFinanceiraBufete", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AnaliseFinanceiraGlobal() As TableSchema.Table
            Get
                ' The suffix Global names a table of its own. This property does not combine the
                ' other AnaliseFinanceira schemas; it makes one lookup like the rest.
                Return DataService.GetSchema("E_AnaliseFinanceiraGlobal", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AnaliseFinanceiraLeiteEscolar() As TableSchema.Table
            Get
                ' E_AnaliseFinanceiraLeiteEscolar and LE_LeiteEscolar are different tables in
                ' different prefix groups, each with its own lookup.
                Return DataService.GetSchema("E_AnaliseFinanceiraLeiteEscolar", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AnaliseFinanceiraPapelarium() As TableSchema.Table
            Get
                ' Papelaria becomes Papelarium by the a-to-um step. The stem AnaliseFinanceira
                ' keeps its a because it is no longer the last word.
                Return DataService.GetSchema("E_AnaliseFinanceiraPapelaria", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AnaliseFinanceiraRefeitorio() As TableSchema.Table
            Get
                ' E_AnaliseFinanceiraRefeitorio and R_Mod3DRERefeitorio both end in Refeitorio but
                ' are separate lookups.
                Return DataService.GetSchema("E_AnaliseFinanceiraRefeitorio", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AnaliseFinanceiraSeguroEscolar() As TableSchema.Table
            Get
                ' E_AnaliseFinanceiraSeguroEscolar closes the run of eight AnaliseFinanceira
                ' tables, and its name passes through unchanged.
                Return DataService.GetSchema("E_AnaliseFinanceiraSeguroEscolar", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Balanco() As TableSchema.Table
            Get
                ' Balanco has no reshaped ending, so the property equals E_Balanco without its
                ' prefix.
                Return DataService.GetSchema("E_Balanco", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property BalancoValor() As TableSchema.Table
            Get
                ' E_BalancoValor gets its own lookup; nothing in this class ties it to the
                ' E_Balanco schema.
                Return DataService.GetSchema("E_BalancoValor", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property BolsasMerito() As TableSchema.Table
            Get
                ' BolsasMerito reads E_BolsasMerito. This is a different table from BolsaMerito
                ' further down, which reads S_BolsaMerito. The two property names differ by one
                ' letter.
                Return DataService.GetSchema("E_BolsasMerito", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property DisponibilidadeSectorAnoEconomico() As TableSchema.Table
            Get
                ' The name passes through whole after E_. Sector and AnoEconomico inside it do not
                ' link this lookup to E_Sector or D_AnoEconomico.
                Return DataService.GetSchema("E_DisponibilidadeSectorAnoEconomico", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ExistenciaArmazem() As TableSchema.Table
            Get
                ' ExistenciaArmazem, ExistenciaFinal and ExistenciaFinalProduto are three strings
                ' sorted in that order, and each is a separate lookup.
                Return DataService.GetSchema("E_ExistenciaArmazem", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ExistenciaFinal() As TableSchema.Table
            Get
                ' E_ExistenciaFinal keeps its name, and its longer sibling
                ' E_ExistenciaFinalProduto follows directly.
                Return DataService.GetSchema("E_ExistenciaFinal", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ExistenciaFinalProduto() As TableSchema.Table
            Get
                ' Produto is singular in this table name, so nothing is trimmed. Compare
                ' R_RelacaoNecessidadesProdutos, where the plural is cut to Produto.
                Return DataService.GetSchema("E_ExistenciaFinalProduto", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Sector() As TableSchema.Table
            Get
                ' E_Sector is singular and passes through as Sector. C_ContaGerenciaSectores is a
                ' separate, plural table.
                Return DataService.GetSchema("E_Sector", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SubsidiosEstudo() As TableSchema.Table
            Get
                ' Estudo is the last word and has no plural, so Subsidios keeps its s.
                ' S_VisitasEstudo follows the same pattern.
                Return DataService.GetSchema("E_SubsidiosEstudo", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property FolhaCofreEntrada() As TableSchema.Table
            Get
                ' The F_ group holds four tables in alphabetical order of table name:
                ' FolhaCofreEntrada, FolhaCofreMovimento, FolhaCofrePrincipal,
                ' TipoMovimentoFolhaCofre.
                Return DataService.GetSchema("F_FolhaCofreEntrada", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property FolhaCofreMovimento() As TableSchema.Table
            Get
                ' F_FolhaCofreMovimento keeps its name. M_MovimentoEncargoProduto and
                ' R_ReconciliacaoBancariaMovimento are separate strings in other groups.
                Return DataService.GetSchema("F_FolhaCofreMovimento", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property FolhaCofrePrincipal() As TableSchema.Table
            Get
                ' The Principal suffix is part of the table name, and this property reads only
                ' that one table.
                Return DataService.GetSchema("F_FolhaCofrePrincipal", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoMovimentoFolhaCofre() As TableSchema.Table
            Get
                ' TipoMovimentoFolhaCofre sorts after the three FolhaCofre names because its table
                ' name starts with T.
                Return DataService.GetSchema("F_TipoMovimentoFolhaCofre", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LeiteEscolar() As TableSchema.Table
            Get
                ' LE_ is a two-letter prefix, yet the property still drops it whole, the same as
                ' single-letter prefixes such as D_. The LE_ group runs from LeiteEscolar to
                ' LeiteEscolarTransferido.
                Return DataService.GetSchema("LE_LeiteEscolar", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LeiteEscolarDiario() As TableSchema.Table
            Get
                ' LE_LeiteEscolarDiario keeps Diario, while R_CustoRefeicaoDiaria becomes
                ' CustoRefeicaoDiarium. The o ending is left alone and only the a ending takes the
                ' um form.
                Return DataService.GetSchema("LE_LeiteEscolarDiario", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LeiteEscolarMensal() As TableSchema.Table
            Get
                ' LeiteEscolarMensal and LeiteEscolarRelatorioMensal are two separate tables with
                ' separate lookups.
                Return DataService.GetSchema("LE_LeiteEscolarMensal", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LeiteEscolarRelatorioDiario() As TableSchema.Table
            Get
                ' LE_LeiteEscolarRelatorioDiario differs from LE_LeiteEscolarDiario by the word
                ' Relatorio and is a separate lookup.
                Return DataService.GetSchema("LE_LeiteEscolarRelatorioDiario", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LeiteEscolarRelatorioMensal() As TableSchema.Table
            Get
                ' LE_LeiteEscolarRelatorioMensal likewise differs from LE_LeiteEscolarMensal only
                ' by Relatorio.
                Return DataService.GetSchema("LE_LeiteEscolarRelatorioMensal", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LeiteEscolarTransferido() As TableSchema.Table
            Get
                ' Transferido sorts last among the LE_ names, so the M_ group begins right after.
                Return DataService.GetSchema("LE_LeiteEscolarTransferido", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Encargo() As TableSchema.Table
            Get
                ' The M_ group runs alphabetically by table name from M_Encargo to M_Recibo.
                ' Encargo passes through without change.
                Return DataService.GetSchema("M_Encargo", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property EncargoProduto() As TableSchema.Table
            Get
                ' M_EncargoProduto is a separate table from M_Encargo, and this class looks it up
                ' on its own.
                Return DataService.GetSchema("M_EncargoProduto", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property EncargoProdutoRelNecessidadesProduto() As TableSchema.Table
            Get
                ' Produto ends this name in the singular, so nothing is trimmed, and Necessidades
                ' in the middle keeps its plural. Compare R_RelacaoNecessidadesProdutos, where the
                ' final Produtos loses its s.
                Return DataService.GetSchema("M_EncargoProdutoRelNecessidadesProduto", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property MovimentoEncargoProduto() As TableSchema.Table
            Get
                ' MovimentoEncargoProduto sorts after every Encargo name because its table name
                ' starts with Mo.
                Return DataService.GetSchema("M_MovimentoEncargoProduto", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property MovimentoEncargoProdutoArmazem() As TableSchema.Table
            Get
                ' The Armazem suffix makes this a separate string from M_MovimentoEncargoProduto
                ' above.
                Return DataService.GetSchema("M_MovimentoEncargoProdutoArmazem", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Recibo() As TableSchema.Table
            Get
                ' M_Recibo ends the M_ group, and the ME_ group follows it.
                Return DataService.GetSchema("M_Recibo", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property DistribuicaoManuaisPorEscalo() As TableSchema.Table
            Get
                ' DistribuicaoManuaisPorEscalo reads ME_DistribuicaoManuaisPorEscaloes. Only the
                ' last word of the table name was changed.
                Return DataService.GetSchema("ME_DistribuicaoManuaisPorEscaloes", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property EstadoManual() As TableSchema.Table
            Get
                ' ME_EstadoManual keeps its name whole because Manual is singular.
                Return DataService.GetSchema("ME_EstadoManual", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ManualEscolar_Unused() As TableSchema.Table
            Get
                Return DataService.GetSchema("ME_ManualEscolar_Unused", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ManualEscolarAluno() As TableSchema.Table
            Get
                ' ME_ManualEscolarAluno keeps the singular Aluno. R_SuplementosAlunos, by
                ' contrast, loses the s of its plural Alunos.
                Return DataService.GetSchema("ME_ManualEscolarAluno", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RegistoManualEntradaSaida() As TableSchema.Table
            Get
                ' The name passes through unchanged because EntradaSaida has no plural ending.
                Return DataService.GetSchema("ME_RegistoManualEntradaSaida", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property EntradaProdutoArmazem() As TableSchema.Table
            Get
                ' The P_ group runs alphabetically by table name from EntradaProdutoArmazem to
                ' ProdutoSaida. None of its names is reshaped, not even ProdutoSaida, which ends
                ' in a.
                Return DataService.GetSchema("P_EntradaProdutoArmazem", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Produto() As TableSchema.Table
            Get
                ' P_Produto is the base for six more P_ tables: Armazem, Composto, Configuracao,
                ' Entrada, Fornecedor and Saida. Each has its own property and its own lookup.
                Return DataService.GetSchema("P_Produto", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ProdutoArmazem() As TableSchema.Table
            Get
                ' P_ProdutoArmazem and P_EntradaProdutoArmazem above are two strings, and the word
                ' order decides which table is read.
                Return DataService.GetSchema("P_ProdutoArmazem", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ProdutoComposto() As TableSchema.Table
            Get
                ' Composto keeps its o, so neither the um step nor any trimming applies.
                Return DataService.GetSchema("P_ProdutoComposto", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ProdutoConfiguracao() As TableSchema.Table
            Get
                ' P_ProdutoConfiguracao is singular and keeps its name, unlike D_Configuracoes,
                ' which becomes Configuraco.
                Return DataService.GetSchema("P_ProdutoConfiguracao", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ProdutoEntrada() As TableSchema.Table
            Get
                ' P_ProdutoEntrada ends in a but keeps it, one more case where the a-to-um step is
                ' not applied.
                Return DataService.GetSchema("P_ProdutoEntrada", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ProdutoFornecedor() As TableSchema.Table
            Get
                ' ProdutoFornecedor has no plural ending and passes through as it is.
                Return DataService.GetSchema("P_ProdutoFornecedor", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ProdutoSaida() As TableSchema.Table
            Get
                ' P_ProdutoSaida closes the P_ group. Saida keeps its a, as Entrada does above.
                Return DataService.GetSchema("P_ProdutoSaida", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property CustoRefeicaoDiarium() As TableSchema.Table
            Get
                ' CustoRefeicaoDiarium reads R_CustoRefeicaoDiaria, but CustoRefeicaoMensal below
                ' keeps its table name unchanged. Only some endings are rewritten.
                Return DataService.GetSchema("R_CustoRefeicaoDiaria", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property CustoRefeicaoMensal() As TableSchema.Table
            Get
                ' The R_ group that begins with CustoRefeicaoDiarium runs alphabetically by table
                ' name down to R_TipoRefeicao.
                Return DataService.GetSchema("R_CustoRefeicaoMensal", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property FacturaDeRequisicaoPorSinistro() As TableSchema.Table
            Get
                ' The De and Por words inside the name stay as written, and the whole string after
                ' R_ becomes the property name.
                Return DataService.GetSchema("R_FacturaDeRequisicaoPorSinistro", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Mod3DRE() As TableSchema.Table
            Get
                ' Mod3DRE keeps the capitals DRE, unlike the D_ group's Dre property, which
                ' lowered them. The two are separate tables.
                Return DataService.GetSchema("R_Mod3DRE", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Mod3DREBufete() As TableSchema.Table
            Get
                ' R_Mod3DREBufete keeps its name unchanged after the prefix.
                Return DataService.GetSchema("R_Mod3DREBufete", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Mod3DRERefeitorio() As TableSchema.Table
            Get
                ' R_Mod3DRERefeitorio keeps its name and sorts before R_Mod3DRESuplementos.
                Return DataService.GetSchema("R_Mod3DRERefeitorio", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Mod3DRESuplemento() As TableSchema.Table
            Get
                ' The property name is singular while the table name ends in Suplementos.
                Return DataService.GetSchema("R_Mod3DRESuplementos", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ReconciliacaoBancarium() As TableSchema.Table
            Get
                ' ReconciliacaoBancaria becomes ReconciliacaoBancarium by the a-to-um step. The
                ' three longer ReconciliacaoBancaria names after it keep Bancaria because it is no
                ' longer their last word.
                Return DataService.GetSchema("R_ReconciliacaoBancaria", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ReconciliacaoBancariaDeposito() As TableSchema.Table
            Get
                ' Deposito ends in o, so R_ReconciliacaoBancariaDeposito passes through unchanged.
                Return DataService.GetSchema("R_ReconciliacaoBancariaDeposito", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ReconciliacaoBancariaDiferenca() As TableSchema.Table
            Get
                ' Diferenca ends in a yet is kept, so the a-to-um step does not reach every name
                ' that ends in a.
                Return DataService.GetSchema("R_ReconciliacaoBancariaDiferenca", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ReconciliacaoBancariaMovimento() As TableSchema.Table
            Get
                ' R_ReconciliacaoBancariaMovimento is the last of the four ReconciliacaoBancaria
                ' tables in sorted order.
                Return DataService.GetSchema("R_ReconciliacaoBancariaMovimento", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Refeicao() As TableSchema.Table
            Get
                ' R_Refeicao is the base for RefeicaoDia, RefeicaoPratos, RefeicaoPratosProdutos,
                ' RefeicaoPratosSige, RefeicaoSenhas and RefeicaoSenhasSige, and each of these is
                ' looked up separately.
                Return DataService.GetSchema("R_Refeicao", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RefeicaoDium() As TableSchema.Table
            Get
                ' Dia becomes Dium by the a-to-um step, so RefeicaoDium reads R_RefeicaoDia.
                Return DataService.GetSchema("R_RefeicaoDia", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RefeicaoPrato() As TableSchema.Table
            Get
                ' RefeicaoPrato reads R_RefeicaoPratos, while RefeicaoPratosProduto below keeps
                ' Pratos. Only the last word of a table name is changed in the property name.
                Return DataService.GetSchema("R_RefeicaoPratos", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RefeicaoPratosProduto() As TableSchema.Table
            Get
                ' Worked through: R_RefeicaoPratosProdutos loses R_, then the last word Produtos
                ' loses its s, giving RefeicaoPratosProduto. Pratos is not the last word and stays
                ' plural.
                Return DataService.GetSchema("R_RefeicaoPratosProdutos", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RefeicaoPratosSige() As TableSchema.Table
            Get
                ' Sige ends without an s, so R_RefeicaoPratosSige passes through with the plural
                ' Pratos intact.
                Return DataService.GetSchema("R_RefeicaoPratosSige", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RefeicaoSenha() As TableSchema.Table
            Get
                ' RefeicaoSenha reads R_RefeicaoSenhas, and RefeicaoSenhasSige keeps the plural
                ' because Senhas is not the last word there.
                Return DataService.GetSchema("R_RefeicaoSenhas", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RefeicaoSenhasSige() As TableSchema.Table
            Get
                ' R_RefeicaoSenhasSige keeps its full name after the prefix.
                Return DataService.GetSchema("R_RefeicaoSenhasSige", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RelacaoNecessidade() As TableSchema.Table
            Get
                ' RelacaoNecessidade drops the s of Necessidades.
                ' EncargoProdutoRelNecessidadesProduto in the M_ group uses the shorter Rel and
                ' keeps Necessidades because it is not last there.
                Return DataService.GetSchema("R_RelacaoNecessidades", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RelacaoNecessidadesProduto() As TableSchema.Table
            Get
                ' Produtos at the end loses its s, giving RelacaoNecessidadesProduto, while
                ' Necessidades in front stays plural.
                Return DataService.GetSchema("R_RelacaoNecessidadesProdutos", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property RequisicaoPorSinistro() As TableSchema.Table
            Get
                ' R_RequisicaoPorSinistro sorts before R_Requisitantes by the letter after
                ' Requisi. R_FacturaDeRequisicaoPorSinistro is a separate table.
                Return DataService.GetSchema("R_RequisicaoPorSinistro", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Requisitante() As TableSchema.Table
            Get
                ' Requisitantes loses its final s, giving Requisitante.
                Return DataService.GetSchema("R_Requisitantes", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Suplemento() As TableSchema.Table
            Get
                ' Suplementos loses its final s to give Suplemento, the same trimming that turned
                ' R_Mod3DRESuplementos into Mod3DRESuplemento.
                Return DataService.GetSchema("R_Suplementos", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SuplementosAluno() As TableSchema.Table
            Get
                ' Both words are plural in R_SuplementosAlunos, but only the last one is trimmed,
                ' so the property is SuplementosAluno.
                Return DataService.GetSchema("R_SuplementosAlunos", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoCantina() As TableSchema.Table
            Get
                ' TipoCantina ends in a but keeps it, while TipoEmentum below shows the um form.
                Return DataService.GetSchema("R_TipoCantina", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoEmentum() As TableSchema.Table
            Get
                ' Ementa becomes Ementum. R_TipoEmentaTipoPrato right after keeps Ementa because
                ' TipoPrato ends that name.
                Return DataService.GetSchema("R_TipoEmenta", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoEmentaTipoPrato() As TableSchema.Table
            Get
                ' R_TipoEmentaTipoPrato keeps its name whole and is a separate table from both
                ' R_TipoEmenta and R_TipoPrato.
                Return DataService.GetSchema("R_TipoEmentaTipoPrato", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoPrato() As TableSchema.Table
            Get
                ' R_TipoPrato is singular and passes through unchanged, unlike R_RefeicaoPratos.
                Return DataService.GetSchema("R_TipoPrato", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoRefeicao() As TableSchema.Table
            Get
                ' R_TipoRefeicao closes the R_ group, and the S_ group follows.
                Return DataService.GetSchema("R_TipoRefeicao", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property BolsaMerito() As TableSchema.Table
            Get
                ' Reads S_BolsaMerito, which is distinct from E_BolsasMerito behind the
                ' BolsasMerito property above.
                Return DataService.GetSchema("S_BolsaMerito", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property BolsaMeritoCompromisso() As TableSchema.Table
            Get
                ' BolsaMeritoCompromisso keeps its full name after S_ because Compromisso is
                ' singular.
                Return DataService.GetSchema("S_BolsaMeritoCompromisso", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Bonificaco() As TableSchema.Table
            Get
                ' Bonificaco reads S_Bonificacoes, and BolsaMeritoCompromisso above reads its own
                ' table. Match properties to tables by the quoted string.
                Return DataService.GetSchema("S_Bonificacoes", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property BonificacoesEscalo() As TableSchema.Table
            Get
                ' Worked through: S_BonificacoesEscaloes loses S_, then its last word Escaloes
                ' becomes Escalo by the oes-to-o step. Bonificacoes in front keeps its plural.
                Return DataService.GetSchema("S_BonificacoesEscaloes", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Candidatura() As TableSchema.Table
            Get
                ' Candidaturas loses its final s, giving Candidatura. The four longer Candidaturas
                ' names that follow keep the plural because another word ends each of them.
                Return DataService.GetSchema("S_Candidaturas", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property CandidaturasAgregado() As TableSchema.Table
            Get
                ' Agregado is singular, so S_CandidaturasAgregado passes through unchanged.
                Return DataService.GetSchema("S_CandidaturasAgregado", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property CandidaturasAlinea() As TableSchema.Table
            Get
                ' CandidaturasAlinea reads S_CandidaturasAlineas. This is a different table from
                ' Alinea, which reads D_Alineas.
                Return DataService.GetSchema("S_CandidaturasAlineas", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property CandidaturasLog() As TableSchema.Table
            Get
                ' S_CandidaturasLog is its own table, separate from D_Log behind the Log property.
                Return DataService.GetSchema("S_CandidaturasLog", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property CandidaturasNEE() As TableSchema.Table
            Get
                ' The capitals NEE stay as they are in the property name.
                Return DataService.GetSchema("S_CandidaturasNEE", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ContaCorrenteOutraBonificacao() As TableSchema.Table
            Get
                ' ContaCorrenteOutraBonificacao is singular throughout and passes through
                ' unchanged. It sorts after the Candidaturas names.
                Return DataService.GetSchema("S_ContaCorrenteOutraBonificacao", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Escalo() As TableSchema.Table
            Get
                ' Escalo reads S_Escaloes. EscaloesGallerexSige below keeps the plural form because
                ' Escaloes is not its last word.
                Return DataService.GetSchema("S_Escaloes", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property EscaloesGallerexSige() As TableSchema.Table
            Get
                ' S_EscaloesGallerexSige is a separate table from S_Escaloes. Gallerex in this
                ' table name and Gallerex in the provider string are separate literals, so
                ' changing one does not change the other.
                Return DataService.GetSchema("S_EscaloesGallerexSige", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property MovimentosContaCorrente() As TableSchema.Table
            Get
                ' MovimentosContaCorrente keeps Movimentos plural because ContaCorrente ends the
                ' name.
                Return DataService.GetSchema("S_MovimentosContaCorrente", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property ObservacoesComunicado() As TableSchema.Table
            Get
                ' Observacoes stays plural because Comunicado is the last word. Compare
                ' D_Configuracoes, where the final oes became o.
                Return DataService.GetSchema("S_ObservacoesComunicado", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property VisitasEstudo() As TableSchema.Table
            Get
                ' VisitasEstudo closes the S_ group, and the SE_ group follows it.
                Return DataService.GetSchema("S_VisitasEstudo", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property AlunosSeguroViagem() As TableSchema.Table
            Get
                ' AlunosSeguroViagem keeps Alunos plural because Viagem is the last word. The SE_
                ' group runs alphabetically by table name.
                Return DataService.GetSchema("SE_AlunosSeguroViagem", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SeguroViagem() As TableSchema.Table
            Get
                ' SE_SeguroViagem is a separate table from SE_AlunosSeguroViagem above.
                Return DataService.GetSchema("SE_SeguroViagem", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Sinistro() As TableSchema.Table
            Get
                ' SE_Sinistro is the base for the Sinistro tables that follow, each looked up
                ' separately. R_RequisicaoPorSinistro and R_FacturaDeRequisicaoPorSinistro sit in
                ' the R_ group.
                Return DataService.GetSchema("SE_Sinistro", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SinistroAcompanhamentoAluno() As TableSchema.Table
            Get
                ' Aluno is singular here, so the name passes through unchanged.
                Return DataService.GetSchema("SE_SinistroAcompanhamentoAluno", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SinistroAtropelamentoDetalhe() As TableSchema.Table
            Get
                ' Detalhes is the last word, so it loses its s, giving
                ' SinistroAtropelamentoDetalhe. T_DetalhesCircuito keeps Detalhes because it comes
                ' first there.
                Return DataService.GetSchema("SE_SinistroAtropelamentoDetalhes", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SinistroCausaAcidente() As TableSchema.Table
            Get
                ' SE_SinistroCausaAcidente keeps its name whole because Acidente has no plural.
                Return DataService.GetSchema("SE_SinistroCausaAcidente", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SinistroLocalAcindente() As TableSchema.Table
            Get
                ' The quoted name must stay exactly as the provider knows the table. The property
                ' name can be renamed on its own, but the string cannot.
                Return DataService.GetSchema("SE_SinistroLocalAcindente", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SinistroLocalizacaoLesao() As TableSchema.Table
            Get
                ' SE_SinistroLocalizacaoLesao sorts after SE_SinistroLocalAcindente and keeps its
                ' name unchanged.
                Return DataService.GetSchema("SE_SinistroLocalizacaoLesao", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SinistroNormalDetalhe() As TableSchema.Table
            Get
                ' SinistroNormalDetalhe reads SE_SinistroNormalDetalhes, in the same way as
                ' SinistroAtropelamentoDetalhe above.
                Return DataService.GetSchema("SE_SinistroNormalDetalhes", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SinistroResponsabilidadeAcidente() As TableSchema.Table
            Get
                ' SE_SinistroResponsabilidadeAcidente passes through unchanged after the prefix.
                Return DataService.GetSchema("SE_SinistroResponsabilidadeAcidente", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoDiscriminacaoDespesa() As TableSchema.Table
            Get
                ' Despesa ends in a but is kept as written, not turned into um.
                Return DataService.GetSchema("SE_TipoDiscriminacaoDespesa", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoEncaminhamento() As TableSchema.Table
            Get
                ' SE_TipoEncaminhamento closes the SE_ group, and the T_ group follows.
                Return DataService.GetSchema("SE_TipoEncaminhamento", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property BilheteTransporte() As TableSchema.Table
            Get
                ' The T_ group runs alphabetically by table name, and no name in it is reshaped:
                ' each property is its table name without T_.
                Return DataService.GetSchema("T_BilheteTransporte", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property DetalhesCircuito() As TableSchema.Table
            Get
                ' DetalhesCircuito keeps Detalhes plural because Circuito is the last word.
                Return DataService.GetSchema("T_DetalhesCircuito", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property DetalhesLocalidade() As TableSchema.Table
            Get
                ' T_DetalhesLocalidade sorts after T_DetalhesCircuito by the word that follows
                ' Detalhes.
                Return DataService.GetSchema("T_DetalhesLocalidade", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Empresa() As TableSchema.Table
            Get
                ' Empresa ends in a but is kept, so the a-to-um step is not applied here.
                Return DataService.GetSchema("T_Empresa", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property EmpresaLocalEntrada() As TableSchema.Table
            Get
                ' EmpresaLocalEntrada and LocalEntrada are two tables, each with its own lookup.
                Return DataService.GetSchema("T_EmpresaLocalEntrada", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property FichaTransporte() As TableSchema.Table
            Get
                ' FichaTransporte keeps its name. Transporte also ends T_BilheteTransporte,
                ' T_GestorTransporte and T_TipoTransporte, each a separate table.
                Return DataService.GetSchema("T_FichaTransporte", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property GestorTransporte() As TableSchema.Table
            Get
                ' GestorTransporte passes through unchanged after T_.
                Return DataService.GetSchema("T_GestorTransporte", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property LocalEntrada() As TableSchema.Table
            Get
                ' T_LocalEntrada sorts after T_GestorTransporte and is not the same table as
                ' T_EmpresaLocalEntrada.
                Return DataService.GetSchema("T_LocalEntrada", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property MesOperacional() As TableSchema.Table
            Get
                ' MesOperacional keeps Mes with its s, unlike D_AnoEconomicoMes, because Mes is
                ' not the last word here.
                Return DataService.GetSchema("T_MesOperacional", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property Passe() As TableSchema.Table
            Get
                ' T_Passe is the base for T_PasseTipoPasse and T_PasseTipoPasseTransportadora.
                Return DataService.GetSchema("T_Passe", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property PasseTipoPasse() As TableSchema.Table
            Get
                ' PasseTipoPasse and PasseTipoPasseTransportadora read two different tables; the
                ' longer name is not an alias of the shorter.
                Return DataService.GetSchema("T_PasseTipoPasse", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property PasseTipoPasseTransportadora() As TableSchema.Table
            Get
                ' Transportadora ends in a but is kept as written.
                Return DataService.GetSchema("T_PasseTipoPasseTransportadora", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SenhaPassCarreiraPublica() As TableSchema.Table
            Get
                ' SenhaPassCarreiraPublica and SenhaPassCircuito share the SenhaPass start but are
                ' separate tables, sorted by the word that follows it.
                Return DataService.GetSchema("T_SenhaPassCarreiraPublica", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property SenhaPassCircuito() As TableSchema.Table
            Get
                ' T_SenhaPassCircuito passes through unchanged.
                Return DataService.GetSchema("T_SenhaPassCircuito", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoBilhete() As TableSchema.Table
            Get
                ' T_TipoBilhete begins the four Tipo tables that close the list.
                Return DataService.GetSchema("T_TipoBilhete", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoCircuito() As TableSchema.Table
            Get
                ' T_TipoCircuito is a separate table from T_DetalhesCircuito.
                Return DataService.GetSchema("T_TipoCircuito", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoPasse() As TableSchema.Table
            Get
                ' T_TipoPasse is the same word pair that ends T_PasseTipoPasse, yet the two
                ' strings name different tables.
                Return DataService.GetSchema("T_TipoPasse", "SubSonicProviderGallerex")
            End Get
        End Property

        Public Shared ReadOnly Property TipoTransporte() As TableSchema.Table
            Get
                ' Every getter repeats the literal SubSonicProviderGallerex. Renaming the provider
                ' means editing each one, and a missed getter would look its table up under the
                ' old name.
                Return DataService.GetSchema("T_TipoTransporte", "SubSonicProviderGallerex")
            End Get
        End Property

#End Region

    End Class
End Namespace
