Namespace LorroTix.DALIMAGENS
    
    ''' <summary>
    ''' Table names of the image store, exposed as shared strings. Use the string value when
    ''' building queries, because several member names differ from the table name they hold.
    ''' </summary>
    Public Structure Tables

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. This field exists
        ''' only to satisfy that rule.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The leading underscore is part of the stored table name itself, so any query built from
        ''' this string keeps it; the member name and its value are identical here.
        ''' </summary>
        Public Shared _BDAnonimizada As String = "_BDAnonimizada"
        ''' <summary>
        ''' The member name drops the trailing s: _NomeBdFicheiro holds "_NomeBdFicheiros".
        ''' DocumentosAluno, Ficheiro and Number follow the same pattern.
        ''' </summary>
        Public Shared _NomeBdFicheiro As String = "_NomeBdFicheiros"
        Public Shared AnexoComunicacaoSupervisorExterna As String = "AnexoComunicacaoSupervisorExterna"
        Public Shared AnexosFichaApoio As String = "AnexosFichaApoio"
        ''' <summary>
        ''' The member drops the trailing s of its table: AnexosNotificacoesProfessore holds
        ''' "AnexosNotificacoesProfessores", so code that derives a table name from the member name
        ''' would point at a table that is not listed here.
        ''' </summary>
        Public Shared AnexosNotificacoesProfessore As String = "AnexosNotificacoesProfessores"
        Public Shared ArmazenamentoDadosAnalogoAno As String = "ArmazenamentoDadosAnalogoAno"
        Public Shared ArmazenamentoDadosAnalogoDisciplina As String = "ArmazenamentoDadosAnalogoDisciplina"
        ''' <summary>
        ''' ArmazenamentoDadosAvaliacoesGrafico holds the plural
        ''' "ArmazenamentoDadosAvaliacoesGraficos", while the other ArmazenamentoDados members on
        ''' either side match their strings exactly.
        ''' </summary>
        Public Shared ArmazenamentoDadosAvaliacoesGrafico As String = "ArmazenamentoDadosAvaliacoesGraficos"
        Public Shared ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup As String = "ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup"
        Public Shared ArmazenamentoDadosPorAnalogoEscolaAgrup As String = "ArmazenamentoDadosPorAnalogoEscolaAgrup"
        Public Shared BlocosEpocaRecuperacaoProfissional As String = "BlocosEpocaRecuperacaoProfissional"
        ''' <summary>
        ''' The member uses mixed case "Com" but the table string is "COM_Anexo" in upper case; copy
        ''' the string, not the member name, whenever a query needs the exact spelling.
        ''' </summary>
        Public Shared Com_Anexo As String = "COM_Anexo"
        ''' <summary>
        ''' ControloAcesso holds "ControloAcessos" with the plural s, while the three
        ''' ControloAcessos members that follow keep the plural in both the member name and the
        ''' string.
        ''' </summary>
        Public Shared ControloAcesso As String = "ControloAcessos"
        Public Shared ControloAcessosContabilidade As String = "ControloAcessosContabilidade"
        Public Shared ControloAcessosPessoal As String = "ControloAcessosPessoal"
        Public Shared ControloAcessosGallerex As String = "ControloAcessosGallerex"
        ''' <summary>
        ''' DiplomaCertificadoQRCode down to DocumentosProjectoFSE match their strings as written,
        ''' apart from DocumentosAluno, which follows the dropped-s pattern already described.
        ''' </summary>
        Public Shared DiplomaCertificadoQRCode As String = "DiplomaCertificadoQRCode"
        Public Shared DocsAccaoFormacaoGestRecP As String = "DocsAccaoFormacaoGestRecP"
        Public Shared DocumentosAluno As String = "DocumentosAlunos"
        Public Shared DocumentosEstatutoAluno As String = "DocumentosEstatutoAluno"
        Public Shared DocumentosPessoal As String = "DocumentosPessoal"
        Public Shared DocumentosPessoalAccaoFormacao As String = "DocumentosPessoalAccaoFormacao"
        Public Shared DocumentosPessoalRH As String = "DocumentosPessoalRH"
        Public Shared DocumentosProjectoFSE As String = "DocumentosProjectoFSE"
        ''' <summary>
        ''' The Gallerex document members for Candidatura, Encargo and Sinistro drop the final s of
        ''' their tables, but DocumentosGallerexRelacaoNecessidade matches its string exactly.
        ''' </summary>
        Public Shared DocumentosGallerexCandidatura As String = "DocumentosGallerexCandidaturas"
        Public Shared DocumentosGallerexEncargo As String = "DocumentosGallerexEncargos"
        Public Shared DocumentosGallerexRelacaoNecessidade As String = "DocumentosGallerexRelacaoNecessidade"
        Public Shared DocumentosGallerexSinistro As String = "DocumentosGallerexSinistros"
        Public Shared DocumentosSumarioEFA As String = "DocumentosSumarioEFA"
        ''' <summary>
        ''' DocumentosSumario and DocumentosSumariosDiario each hold a plural table name,
        ''' "DocumentosSumarios" and "DocumentosSumariosDiarios"; the Modulo, Profissional and
        ''' Recorrente variants match their strings as written.
        ''' </summary>
        Public Shared DocumentosSumario As String = "DocumentosSumarios"
        Public Shared DocumentosSumariosDiario As String = "DocumentosSumariosDiarios"
        Public Shared DocumentosSumariosModulo As String = "DocumentosSumariosModulo"
        Public Shared DocumentosSumariosProfissional As String = "DocumentosSumariosProfissional"
        Public Shared DocumentosSumariosRecorrente As String = "DocumentosSumariosRecorrente"
        Public Shared DocumentosTurma As String = "DocumentosTurma"
        Public Shared DossierFCT_AlunoProfissional As String = "DossierFCT_AlunoProfissional"
        Public Shared DossierPAP_AlunoProfissional As String = "DossierPAP_AlunoProfissional"
        Public Shared EmailEnviadoAnexoContabilidade As String = "EmailEnviadoAnexoContabilidade"
        Public Shared EmailEnviadoAnexoPorEmail As String = "EmailEnviadoAnexoPorEmail"
        ''' <summary>
        ''' EmailEnviadoAnexo holds "EmailEnviadoAnexos" and EmailEnviadoAnexosComun holds
        ''' "EmailEnviadoAnexosComuns", so the singular-looking member still names the plural table.
        ''' </summary>
        Public Shared EmailEnviadoAnexo As String = "EmailEnviadoAnexos"
        Public Shared EmailEnviadoAnexosComun As String = "EmailEnviadoAnexosComuns"
        ''' <summary>
        ''' Here the member name and the table name differ in ending: EvolucaoAlunoConsultum holds
        ''' "EvolucaoAlunoConsulta", and PedidosConsultum holds "PedidosConsulta".
        ''' </summary>
        Public Shared EvolucaoAlunoConsultum As String = "EvolucaoAlunoConsulta"
        Public Shared FicheiroAtasDCProfissional As String = "FicheiroAtasDCProfissional"
        Public Shared FicheiroAtasDTProfissional As String = "FicheiroAtasDTProfissional"
        Public Shared Ficheiro As String = "Ficheiros"
        ''' <summary>
        ''' FicheirosENE holds "FicheirosENES", where the final S belongs to the table name, and
        ''' FicheirosEquipaPedagogicaActa likewise maps to "FicheirosEquipaPedagogicaActas".
        ''' </summary>
        Public Shared FicheirosENE As String = "FicheirosENES"
        Public Shared FicheirosEquipaPedagogicaActa As String = "FicheirosEquipaPedagogicaActas"
        Public Shared FicheirosPortfolioAluno As String = "FicheirosPortfolioAluno"
        ''' <summary>
        ''' File and FileRelation are English table names among Portuguese ones; both, like the
        ''' Imagem members after them, match their member names exactly.
        ''' </summary>
        Public Shared File As String = "File"
        Public Shared FileRelation As String = "FileRelation"
        Public Shared Imagem As String = "Imagem"
        Public Shared ImagemPessoalGestRecP As String = "ImagemPessoalGestRecP"
        Public Shared Imagens_Pessoal As String = "Imagens_Pessoal"
        ''' <summary>
        ''' Each of the five GalmelioContab_ members drops the trailing s of its table;
        ''' DocFornecedore ends in e because its table name "GalmelioContab_DocFornecedores" ends in
        ''' "es".
        ''' </summary>
        Public Shared GalmelioContab_DocContrato As String = "GalmelioContab_DocContratos"
        Public Shared GalmelioContab_DocEncargo As String = "GalmelioContab_DocEncargos"
        Public Shared GalmelioContab_DocFornecedore As String = "GalmelioContab_DocFornecedores"
        Public Shared GalmelioContab_DocRelNecessidade As String = "GalmelioContab_DocRelNecessidades"
        Public Shared GalmelioContab_FicheirosAta As String = "GalmelioContab_FicheirosAtas"
        Public Shared JustificacaoFaltas_Pessoal As String = "JustificacaoFaltas_Pessoal"
        Public Shared Log As String = "Log"
        Public Shared LogAvaliacoesSecundario As String = "LogAvaliacoesSecundario"
        ''' <summary>
        ''' LogExportaco holds "LogExportacoes": the member loses the whole "es" ending, so
        ''' appending a single s to the member name gives "LogExportacos", which is not the table
        ''' name.
        ''' </summary>
        Public Shared LogExportaco As String = "LogExportacoes"
        Public Shared LogHorario As String = "LogHorario"
        Public Shared LogotiposRelatoriosContabilidade As String = "LogotiposRelatoriosContabilidade"
        Public Shared LogotiposRelatoriosEnsinoBasico As String = "LogotiposRelatoriosEnsinoBasico"
        Public Shared LogotiposRelatoriosPessoal As String = "LogotiposRelatoriosPessoal"
        Public Shared LogotiposRelatoriosProfissional As String = "LogotiposRelatoriosProfissional"
        Public Shared LogotiposRelatoriosRecorrente As String = "LogotiposRelatoriosRecorrente"
        Public Shared LogotiposRelatoriosGallerex As String = "LogotiposRelatoriosGallerex"
        Public Shared LogRenovacaoMatricula As String = "LogRenovacaoMatricula"
        ''' <summary>
        ''' ModelPersister holds the same string as its member name, unlike Number just below.
        ''' </summary>
        Public Shared ModelPersister As String = "ModelPersister"
        Public Shared Number As String = "Numbers"
        Public Shared PedidosConsultum As String = "PedidosConsulta"
        ''' <summary>
        ''' Pessoal_AtualizacaoDado holds "Pessoal_AtualizacaoDados", the same dropped-s pattern
        ''' seen in the members above.
        ''' </summary>
        Public Shared Pessoal_AtualizacaoDado As String = "Pessoal_AtualizacaoDados"
        ''' <summary>
        ''' The table name "Pessoal_AtualizacaoDadosFormacaoes" is kept exactly as spelled.
        ''' Correcting it would point queries at a different table.
        ''' </summary>
        Public Shared Pessoal_AtualizacaoDadosFormacao As String = "Pessoal_AtualizacaoDadosFormacaoes"
        ''' <summary>
        ''' The member ends in OB while the table ends in "OBS"; the final S is part of the stored
        ''' name and must stay in any query.
        ''' </summary>
        Public Shared Pessoal_AvaliacaoDesempAulasOB As String = "Pessoal_AvaliacaoDesempAulasOBS"
        Public Shared Pessoal_AvaliacaoDesempenho As String = "Pessoal_AvaliacaoDesempenho"
        ''' <summary>
        ''' Must equal the table name given to the TableSchema.Table in
        ''' Pessoal_DocHabilitacao.GetTableSchema, because both name the same table.
        ''' </summary>
        Public Shared Pessoal_DocHabilitacao As String = "Pessoal_DocHabilitacao"
        ''' <summary>
        ''' RegistoSincronizacao and Versao match their table strings exactly, with no dropped
        ''' letters.
        ''' </summary>
        Public Shared RegistoSincronizacao As String = "RegistoSincronizacao"
        Public Shared Versao As String = "Versao"
    End Structure

End Namespace
