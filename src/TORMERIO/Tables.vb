' Holds a fixed catalogue of string names as shared fields of a single value type, so other code
' can write Tables.Escola instead of repeating the literal "D_Escola". There are no methods:
' callers read a field and pass the string on, and nothing here checks, combines or transforms the
' values. Most entries take one of two shapes. Some are families of nine fields that share a stem
' and differ only by a type-word suffix; others are single entries whose value carries a short
' uppercase prefix such as D_, H_ or FATURACAO_. The name fields are Shared, so each exists once
' for the running program and is seen by every caller, not stored inside each Tables value.
Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' A Structure whose only instance member is x, so a Tables value carries nothing but that
    ''' Integer. Code reaches the names through the type itself, as in Tables.Escola. Reading a
    ''' Shared member through an instance such as Dim t As Tables, then t.Escola, also compiles in
    ''' Visual Basic, with a warning, and returns the same shared string.
    ''' </summary>
    Public Structure Tables

        ''' <summary>
        ''' Visual Basic will not compile a Structure that declares no instance variable or event,
        ''' and the Shared fields below do not count toward that rule; this Integer is what makes
        ''' the declaration legal. It starts at 0 in every Tables value. Deleting it, or marking it
        ''' Shared, brings back the compile error.
        ''' </summary>
        Public x As Integer
        ''' <summary>
        ''' These are Public Shared fields, not Const or ReadOnly, so they behave as ordinary static
        ''' variables. Any code that can see Tables may assign a new string, and every later reader
        ''' then gets that string. They are also not constant expressions, so they cannot appear
        ''' where the language demands one, such as an attribute argument or the default of an
        ''' Optional parameter. Their initial values come from these inline initializers, which run
        ''' before any shared member of Tables is first used.
        ''' </summary>
        Public Shared _BDAnonimizada As String = "_BDAnonimizada"
        Public Shared _GenericLog As String = "_GenericLog"
        Public Shared _ModelPressistence As String = "_ModelPressistence"
        ''' <summary>
        ''' "_ModelPressistence", "_NewModelPersistence" and, further down, "ModelPersistence" are
        ''' three distinct strings. They differ by a leading underscore, an extra word and a single
        ''' letter. Default string equality in .NET compares exact characters, so a caller must pick
        ''' the field whose value is the intended one; a near spelling will not match.
        ''' </summary>
        Public Shared _NewModelPersistence As String = "_NewModelPersistence"
        Public Shared _NomeBdIdent As String = "_NomeBdIdent"
        ''' <summary>
        ''' Entries are ordered by their string value, compared without regard to case, and not by
        ''' field name. An underscore sorts before any letter under that comparison, which is why
        ''' "_BDAnonimizada" heads the list and "A_Atas" comes before "Abreviaturas…". A new entry
        ''' belongs where its value sorts. Field name and value also differ here, A_Ata holding
        ''' "A_Atas", so searching the code for the literal finds no use that goes through the
        ''' field, and the reverse also holds.
        ''' </summary>
        Public Shared A_Ata As String = "A_Atas"
        Public Shared A_AtasMomento As String = "A_AtasMomento"
        ''' <summary>
        ''' A_AtasOutras_Atum holds "A_AtasOutras_Ata" and A_AtasOutrosElemento holds
        ''' "A_AtasOutrosElementos". The field spelling cannot be turned back into the value by
        ''' rule, so the initializer on each line is the only reliable mapping.
        ''' </summary>
        Public Shared A_AtasOutras_Atum As String = "A_AtasOutras_Ata"
        Public Shared A_AtasOutras_OutrosElemento As String = "A_AtasOutras_OutrosElementos"
        Public Shared A_AtasOutras_Participante As String = "A_AtasOutras_Participante"
        Public Shared A_AtasOutrosElemento As String = "A_AtasOutrosElementos"
        ''' <summary>
        ''' Opens the first nine-member family: one stem joined to Boolean, Date, Fractal, Guid,
        ''' Integer, String, Structure, Text and Unique. Each value adds a plural s except
        ''' Structure. So AbreviaturasQuestionarioInteger holds "AbreviaturasQuestionarioIntegers",
        ''' while AbreviaturasQuestionarioStructure holds the bare
        ''' "AbreviaturasQuestionarioStructure". Any code that builds such a name by joining a stem
        ''' and a suffix has to apply the same exception, or it will produce "…Structures", which no
        ''' field here holds.
        ''' </summary>
        Public Shared AbreviaturasQuestionarioBoolean As String = "AbreviaturasQuestionarioBooleans"
        Public Shared AbreviaturasQuestionarioDate As String = "AbreviaturasQuestionarioDates"
        Public Shared AbreviaturasQuestionarioFractal As String = "AbreviaturasQuestionarioFractals"
        Public Shared AbreviaturasQuestionarioGuid As String = "AbreviaturasQuestionarioGuids"
        Public Shared AbreviaturasQuestionarioInteger As String = "AbreviaturasQuestionarioIntegers"
        Public Shared AbreviaturasQuestionarioString As String = "AbreviaturasQuestionarioStrings"
        Public Shared AbreviaturasQuestionarioStructure As String = "AbreviaturasQuestionarioStructure"
        Public Shared AbreviaturasQuestionarioText As String = "AbreviaturasQuestionarioTexts"
        Public Shared AbreviaturasQuestionarioUnique As String = "AbreviaturasQuestionarioUniques"
        ''' <summary>
        ''' Same nine-suffix layout as the family above. Nothing in the structure requires a family
        ''' to be complete. If a member were left out, the compiler would report it only at a caller
        ''' that names the absent field, with no error here.
        ''' </summary>
        Public Shared AcessoServicoBoolean As String = "AcessoServicoBooleans"
        Public Shared AcessoServicoDate As String = "AcessoServicoDates"
        Public Shared AcessoServicoFractal As String = "AcessoServicoFractals"
        Public Shared AcessoServicoGuid As String = "AcessoServicoGuids"
        Public Shared AcessoServicoInteger As String = "AcessoServicoIntegers"
        Public Shared AcessoServicoString As String = "AcessoServicoStrings"
        Public Shared AcessoServicoStructure As String = "AcessoServicoStructure"
        Public Shared AcessoServicoText As String = "AcessoServicoTexts"
        Public Shared AcessoServicoUnique As String = "AcessoServicoUniques"
        ''' <summary>
        ''' Within each family the suffixes run Boolean, Date, Fractal, Guid, Integer, String,
        ''' Structure, Text, Unique. That is alphabetical, so it matches the value ordering the list
        ''' follows. For example, "AgendaPagamentoStrings" precedes "AgendaPagamentoStructure"
        ''' because "stri" sorts before "stru".
        ''' </summary>
        Public Shared AgendaPagamentoBoolean As String = "AgendaPagamentoBooleans"
        Public Shared AgendaPagamentoDate As String = "AgendaPagamentoDates"
        Public Shared AgendaPagamentoFractal As String = "AgendaPagamentoFractals"
        Public Shared AgendaPagamentoGuid As String = "AgendaPagamentoGuids"
        Public Shared AgendaPagamentoInteger As String = "AgendaPagamentoIntegers"
        Public Shared AgendaPagamentoString As String = "AgendaPagamentoStrings"
        Public Shared AgendaPagamentoStructure As String = "AgendaPagamentoStructure"
        Public Shared AgendaPagamentoText As String = "AgendaPagamentoTexts"
        Public Shared AgendaPagamentoUnique As String = "AgendaPagamentoUniques"
        Public Shared AnosCriteriosAvaliacaoBoolean As String = "AnosCriteriosAvaliacaoBooleans"
        Public Shared AnosCriteriosAvaliacaoDate As String = "AnosCriteriosAvaliacaoDates"
        Public Shared AnosCriteriosAvaliacaoFractal As String = "AnosCriteriosAvaliacaoFractals"
        Public Shared AnosCriteriosAvaliacaoGuid As String = "AnosCriteriosAvaliacaoGuids"
        Public Shared AnosCriteriosAvaliacaoInteger As String = "AnosCriteriosAvaliacaoIntegers"
        Public Shared AnosCriteriosAvaliacaoString As String = "AnosCriteriosAvaliacaoStrings"
        Public Shared AnosCriteriosAvaliacaoStructure As String = "AnosCriteriosAvaliacaoStructure"
        Public Shared AnosCriteriosAvaliacaoText As String = "AnosCriteriosAvaliacaoTexts"
        Public Shared AnosCriteriosAvaliacaoUnique As String = "AnosCriteriosAvaliacaoUniques"
        ''' <summary>
        ''' The value's prefix is upper case ("API_") while the field's is not ("Api_"). The string
        ''' is used exactly as written. String.Equals, and the = operator under the default Option
        ''' Compare Binary, are case-sensitive, so "Api_OauthAluno" would not equal this value.
        ''' Ignoring case, "api" sorts after "anos", which places this entry after the
        ''' AnosCriteriosAvaliacao family.
        ''' </summary>
        Public Shared Api_OauthAluno As String = "API_OauthAluno"
        Public Shared Api_OauthUtilizador As String = "API_OauthUtilizador"
        ''' <summary>
        ''' "API_OauthUtilizador" precedes "ApiEndPoint" because, with case ignored, the underscore
        ''' after "api" sorts before the letter e.
        ''' </summary>
        Public Shared ApiEndPoint As String = "ApiEndPoint"
        Public Shared ArtigosBoolean As String = "ArtigosBooleans"
        Public Shared ArtigosDate As String = "ArtigosDates"
        Public Shared ArtigosFractal As String = "ArtigosFractals"
        Public Shared ArtigosGuid As String = "ArtigosGuids"
        Public Shared ArtigosInteger As String = "ArtigosIntegers"
        Public Shared ArtigosString As String = "ArtigosStrings"
        Public Shared ArtigosStructure As String = "ArtigosStructure"
        Public Shared ArtigosText As String = "ArtigosTexts"
        Public Shared ArtigosUnique As String = "ArtigosUniques"
        Public Shared AtividadeBoolean As String = "AtividadeBooleans"
        Public Shared AtividadeDate As String = "AtividadeDates"
        Public Shared AtividadeFractal As String = "AtividadeFractals"
        Public Shared AtividadeGuid As String = "AtividadeGuids"
        Public Shared AtividadeInteger As String = "AtividadeIntegers"
        Public Shared AtividadeString As String = "AtividadeStrings"
        Public Shared AtividadeStructure As String = "AtividadeStructure"
        Public Shared AtividadeText As String = "AtividadeTexts"
        Public Shared AtividadeUnique As String = "AtividadeUniques"
        Public Shared AvaliacaoDinamizadorBoolean As String = "AvaliacaoDinamizadorBooleans"
        Public Shared AvaliacaoDinamizadorDate As String = "AvaliacaoDinamizadorDates"
        Public Shared AvaliacaoDinamizadorFractal As String = "AvaliacaoDinamizadorFractals"
        Public Shared AvaliacaoDinamizadorGuid As String = "AvaliacaoDinamizadorGuids"
        Public Shared AvaliacaoDinamizadorInteger As String = "AvaliacaoDinamizadorIntegers"
        Public Shared AvaliacaoDinamizadorString As String = "AvaliacaoDinamizadorStrings"
        Public Shared AvaliacaoDinamizadorStructure As String = "AvaliacaoDinamizadorStructure"
        Public Shared AvaliacaoDinamizadorText As String = "AvaliacaoDinamizadorTexts"
        Public Shared AvaliacaoDinamizadorUnique As String = "AvaliacaoDinamizadorUniques"
        Public Shared AvaliacaoParticipanteNaoAlunoBoolean As String = "AvaliacaoParticipanteNaoAlunoBooleans"
        Public Shared AvaliacaoParticipanteNaoAlunoDate As String = "AvaliacaoParticipanteNaoAlunoDates"
        Public Shared AvaliacaoParticipanteNaoAlunoFractal As String = "AvaliacaoParticipanteNaoAlunoFractals"
        Public Shared AvaliacaoParticipanteNaoAlunoGuid As String = "AvaliacaoParticipanteNaoAlunoGuids"
        Public Shared AvaliacaoParticipanteNaoAlunoInteger As String = "AvaliacaoParticipanteNaoAlunoIntegers"
        Public Shared AvaliacaoParticipanteNaoAlunoString As String = "AvaliacaoParticipanteNaoAlunoStrings"
        Public Shared AvaliacaoParticipanteNaoAlunoStructure As String = "AvaliacaoParticipanteNaoAlunoStructure"
        Public Shared AvaliacaoParticipanteNaoAlunoText As String = "AvaliacaoParticipanteNaoAlunoTexts"
        Public Shared AvaliacaoParticipanteNaoAlunoUnique As String = "AvaliacaoParticipanteNaoAlunoUniques"
        ''' <summary>
        ''' The C_ entries keep their prefix in the field name, and so do the A_, DL54_, L_ and O_
        ''' ones. Most of the D_, E_, H_, I_, M_, P_, R_, S_ and U_ blocks drop it. A field's
        ''' spelling therefore does not show whether its value starts with a prefix.
        ''' C_ConfiguracoesSm, for instance, holds "C_ConfiguracoesSms".
        ''' </summary>
        Public Shared C_AnexosCircular As String = "C_AnexosCircular"
        Public Shared C_Circular As String = "C_Circular"
        Public Shared C_CircularLeitura As String = "C_CircularLeitura"
        Public Shared C_CircularProduto As String = "C_CircularProduto"
        Public Shared C_CircularProdutoAluno As String = "C_CircularProdutoAluno"
        Public Shared C_CircularPublicoAlvo As String = "C_CircularPublicoAlvo"
        Public Shared C_ConfiguracoesSm As String = "C_ConfiguracoesSms"
        Public Shared C_LinhaConfiguracoesSumario As String = "C_LinhaConfiguracoesSumarios"
        ''' <summary>
        ''' One of the single entries whose value equals the field name exactly; like the families,
        ''' it is placed by its value, here between "C_…" and "Candidatura…".
        ''' </summary>
        Public Shared Campanha As String = "Campanha"
        Public Shared CandidaturaBoolean As String = "CandidaturaBooleans"
        Public Shared CandidaturaDate As String = "CandidaturaDates"
        Public Shared CandidaturaFractal As String = "CandidaturaFractals"
        Public Shared CandidaturaGuid As String = "CandidaturaGuids"
        Public Shared CandidaturaInteger As String = "CandidaturaIntegers"
        Public Shared CandidaturaString As String = "CandidaturaStrings"
        Public Shared CandidaturaStructure As String = "CandidaturaStructure"
        Public Shared CandidaturaText As String = "CandidaturaTexts"
        Public Shared CandidaturaUnique As String = "CandidaturaUniques"
        ''' <summary>
        ''' ComunicacaoSupervisorExterna and DestinatarioComunicacaoSupervisorExterna hold separate
        ''' strings. The alphabetical order of their values puts them far apart, with the whole D_
        ''' block between them.
        ''' </summary>
        Public Shared ComunicacaoSupervisorExterna As String = "ComunicacaoSupervisorExterna"
        Public Shared ConfigPublicarQBoolean As String = "ConfigPublicarQBooleans"
        Public Shared ConfigPublicarQDate As String = "ConfigPublicarQDates"
        Public Shared ConfigPublicarQFractal As String = "ConfigPublicarQFractals"
        Public Shared ConfigPublicarQGuid As String = "ConfigPublicarQGuids"
        Public Shared ConfigPublicarQInteger As String = "ConfigPublicarQIntegers"
        Public Shared ConfigPublicarQString As String = "ConfigPublicarQStrings"
        Public Shared ConfigPublicarQStructure As String = "ConfigPublicarQStructure"
        Public Shared ConfigPublicarQText As String = "ConfigPublicarQTexts"
        Public Shared ConfigPublicarQUnique As String = "ConfigPublicarQUniques"
        ''' <summary>
        ''' Starts the run whose values begin with "D_" while the fields omit it, so AnoLectivo
        ''' holds "D_AnoLectivo". With case ignored, "d_" sorts before "da", so this run sits
        ''' between the ConfigPublicarQ and DadosEscola families and ends with Versao.
        ''' </summary>
        Public Shared AnoLectivo As String = "D_AnoLectivo"
        Public Shared AnoLectivoGrelha As String = "D_AnoLectivoGrelha"
        Public Shared AnoLectivoTempoLectivo As String = "D_AnoLectivoTempoLectivo"
        Public Shared AnosCriteriosAvaliacaoSemestre As String = "D_AnosCriteriosAvaliacaoSemestres"
        Public Shared AtasOutras_Estrutura As String = "D_AtasOutras_Estrutura"
        Public Shared AvaliacaoQualitativa As String = "D_AvaliacaoQualitativa"
        ''' <summary>
        ''' Here, and for Dre, Fct and Sae below, the field is written in mixed case while the
        ''' value's tail is all capitals: Cae holds "D_CAE", Dre holds "D_DRE". A case-sensitive
        ''' comparison against a hand-typed "D_Cae" would fail.
        ''' </summary>
        Public Shared Cae As String = "D_CAE"
        Public Shared ComentariosPlanoTurma As String = "D_ComentariosPlanoTurma"
        Public Shared Configuracao As String = "D_Configuracao"
        Public Shared ConfiguradorPlanoTurma As String = "D_ConfiguradorPlanoTurma"
        Public Shared CoordenadorEscolaAgrupamento As String = "D_CoordenadorEscolaAgrupamento"
        Public Shared CoordenadorEscola As String = "D_CoordenadorEscolas"
        ''' <summary>
        ''' The V2 entries sort as one run because "D_CriteriosAvalV2" is a prefix of the other
        ''' three values. A shorter string sorts before any longer string that begins with it, which
        ''' puts the base name first.
        ''' </summary>
        Public Shared CriteriosAvalV2 As String = "D_CriteriosAvalV2"
        Public Shared CriteriosAvalV2AnoLetivo As String = "D_CriteriosAvalV2AnoLetivo"
        Public Shared CriteriosAvalV2Avaliacao As String = "D_CriteriosAvalV2Avaliacao"
        Public Shared CriteriosAvalV2Instrumento As String = "D_CriteriosAvalV2Instrumentos"
        Public Shared Departamento As String = "D_Departamento"
        Public Shared DepartamentoGrupo As String = "D_DepartamentoGrupo"
        Public Shared DominiosParaCriteriosProfissional As String = "D_DominiosParaCriteriosProfissional"
        Public Shared Dre As String = "D_DRE"
        Public Shared EncarregadoEducacao As String = "D_EncarregadoEducacao"
        Public Shared EquivEscalaoSIGE3 As String = "D_EquivEscalaoSIGE3"
        Public Shared EquivEscalaoSIGE3Escalo As String = "D_EquivEscalaoSIGE3Escaloes"
        Public Shared EscalaoAseExtra As String = "D_EscalaoAseExtra"
        Public Shared Escola As String = "D_Escola"
        Public Shared EscolasAgrupamento As String = "D_EscolasAgrupamento"
        Public Shared EscolasAgrupamentoConfiguracoesAnoLectivo_Unused As String = "D_EscolasAgrupamentoConfiguracoesAnoLectivo_unused"
        Public Shared EscolasAgrupamentoNivelEnsino As String = "D_EscolasAgrupamentoNivelEnsino"
        Public Shared Fct As String = "D_FCT"
        Public Shared FeriadosAnoLetivo As String = "D_FeriadosAnoLetivo"
        ''' <summary>
        ''' Several fields in this block drop the value's trailing s or es. GamaIP holds
        ''' "D_GamaIPs", Habilitacoes1CicloNota holds "D_Habilitacoes1CicloNotas" and Habilitaco
        ''' holds "D_Habilitacoes". Others keep it, as Habilitacoes2CicloNotasCEF holding
        ''' "D_Habilitacoes2CicloNotasCEF" shows, so the plural cannot be rebuilt from the field
        ''' name.
        ''' </summary>
        Public Shared GamaIP As String = "D_GamaIPs"
        Public Shared Habilitacao1CicloSecundario As String = "D_Habilitacao1CicloSecundario"
        Public Shared Habilitacao1CicloSecundarioDisciplina As String = "D_Habilitacao1CicloSecundarioDisciplinas"
        Public Shared Habilitacao2CicloSecundario As String = "D_Habilitacao2CicloSecundario"
        Public Shared Habilitacao2CicloSecundarioDisciplina As String = "D_Habilitacao2CicloSecundarioDisciplinas"
        Public Shared HabilitacaoLicenciatura As String = "D_HabilitacaoLicenciatura"
        Public Shared HabilitacaoLicenciaturaDisciplina As String = "D_HabilitacaoLicenciaturaDisciplina"
        Public Shared HabilitacaoPrimario As String = "D_HabilitacaoPrimario"
        Public Shared HabilitacaoPrimarioDisciplina As String = "D_HabilitacaoPrimarioDisciplinas"
        Public Shared HabilitacaoRetep As String = "D_HabilitacaoRetep"
        Public Shared HabilitacaoRetepDisciplina As String = "D_HabilitacaoRetepDisciplinas"
        Public Shared HabilitacaoVocacional As String = "D_HabilitacaoVocacional"
        Public Shared HabilitacaoVocacionalDisciplina As String = "D_HabilitacaoVocacionalDisciplina"
        Public Shared HabilitacaoVocacionalModulo As String = "D_HabilitacaoVocacionalModulo"
        ''' <summary>
        ''' "D_Habilitacao…" entries all come before "D_Habilitacoes…" entries because the two stems
        ''' first differ at "a" against "o". This splits names that look alike into two separate
        ''' runs.
        ''' </summary>
        Public Shared Habilitaco As String = "D_Habilitacoes"
        Public Shared Habilitacoes1Ciclo As String = "D_Habilitacoes1Ciclo"
        Public Shared Habilitacoes1CicloNota As String = "D_Habilitacoes1CicloNotas"
        Public Shared Habilitacoes2Ciclo As String = "D_Habilitacoes2Ciclo"
        Public Shared Habilitacoes2CicloCEF As String = "D_Habilitacoes2CicloCEF"
        Public Shared Habilitacoes2CicloNota As String = "D_Habilitacoes2CicloNotas"
        Public Shared Habilitacoes2CicloNotasCEF As String = "D_Habilitacoes2CicloNotasCEF"
        Public Shared Habilitacoes3Ciclo As String = "D_Habilitacoes3Ciclo"
        Public Shared Habilitacoes3CicloCEF As String = "D_Habilitacoes3CicloCEF"
        Public Shared Habilitacoes3CicloNota As String = "D_Habilitacoes3CicloNotas"
        Public Shared Habilitacoes3CicloNotasCEF As String = "D_Habilitacoes3CicloNotasCEF"
        Public Shared Habilitacoes3CicloNotasRegistosAlteradosFQ As String = "D_Habilitacoes3CicloNotasRegistosAlteradosFQ"
        Public Shared HabilitacoesArtistico As String = "D_HabilitacoesArtistico"
        Public Shared HabilitacoesCEFTipo4eCFC As String = "D_HabilitacoesCEFTipo4eCFC"
        Public Shared HabilitacoesCEFTipo4eCFCNota As String = "D_HabilitacoesCEFTipo4eCFCNotas"
        Public Shared HabilitacoesCEFTipo5e6 As String = "D_HabilitacoesCEFTipo5e6"
        Public Shared HabilitacoesCEFTipo5e6Nota As String = "D_HabilitacoesCEFTipo5e6Notas"
        Public Shared HabilitacoesDisciplinasNotasArt As String = "D_HabilitacoesDisciplinasNotasArt"
        Public Shared HabilitacoesNota As String = "D_HabilitacoesNotas"
        Public Shared HabilitacoesSecundario As String = "D_HabilitacoesSecundario"
        ''' <summary>
        ''' "D_HabilitacoesSecundario_Log" sorts before "D_HabilitacoesSecundarioMediasApagadas"
        ''' because, with case ignored, the underscore sorts before the letter m. Both come after
        ''' the shorter "D_HabilitacoesSecundario", which is a prefix of each.
        ''' </summary>
        Public Shared HabilitacoesSecundario_Log As String = "D_HabilitacoesSecundario_Log"
        Public Shared HabilitacoesSecundarioMediasApagada As String = "D_HabilitacoesSecundarioMediasApagadas"
        Public Shared HabilitacoesSecundarioNota As String = "D_HabilitacoesSecundarioNotas"
        Public Shared InstrumentosAvaliacao As String = "D_InstrumentosAvaliacao"
        Public Shared LigacaoUtilizadorProfessor As String = "D_LigacaoUtilizadorProfessor"
        Public Shared LogSIGAUnicard As String = "D_LogSIGAUnicard"
        Public Shared LogUpdateEscalaoPeloSIGA As String = "D_LogUpdateEscalaoPeloSIGA"
        ''' <summary>
        ''' Mensagen holds "D_Mensagens", while MensagemAluno further down holds "M_MensagemAluno".
        ''' The two values carry different prefixes, so a search by prefix finds only one of them.
        ''' </summary>
        Public Shared Mensagen As String = "D_Mensagens"
        Public Shared MotivoDisciplinar As String = "D_MotivoDisciplinar"
        Public Shared MotivoJustificacaoFaltum As String = "D_MotivoJustificacaoFalta"
        Public Shared MotivosSumarioNaoNumerado As String = "D_MotivosSumarioNaoNumerado"
        Public Shared NomeAnoEscolar As String = "D_NomeAnoEscolar"
        Public Shared Organizacao As String = "D_Organizacao"
        Public Shared OrganizacaoPeriodo As String = "D_OrganizacaoPeriodo"
        Public Shared OrgaoGestao As String = "D_OrgaoGestao"
        Public Shared PenaDisciplinar As String = "D_PenaDisciplinar"
        Public Shared PercursoEscolarAluno As String = "D_PercursoEscolarAluno"
        Public Shared PercursoPosEscola As String = "D_PercursoPosEscola"
        Public Shared PlanificacaoConteudo As String = "D_PlanificacaoConteudos"
        Public Shared PreMatricula As String = "D_PreMatricula"
        ''' <summary>
        ''' Professor holds "D_Professor", but ProfessorFaltum, many lines later, holds
        ''' "P_ProfessorFalta". Fields whose names start alike can have values with different
        ''' prefixes, and so can sit in different parts of the list.
        ''' </summary>
        Public Shared Professor As String = "D_Professor"
        Public Shared ProfessorGrupo As String = "D_ProfessorGrupo"
        Public Shared RegistoDeEntradaConsultum As String = "D_RegistoDeEntradaConsulta"
        Public Shared RegistoFalhaEntradaConsultum As String = "D_RegistoFalhaEntradaConsulta"
        Public Shared RegistosDeManutencao As String = "D_RegistosDeManutencao"
        Public Shared RenovacaoMatriculaVocPro As String = "D_RenovacaoMatriculaVocPro"
        Public Shared Sae As String = "D_SAE"
        Public Shared SubDominio As String = "D_SubDominios"
        Public Shared SumarioPlanificacao As String = "D_SumarioPlanificacao"
        Public Shared TemplatePlanoTurma As String = "D_TemplatePlanoTurma"
        Public Shared TipoFiltro As String = "D_TipoFiltro"
        Public Shared TipoFiltroValore As String = "D_TipoFiltroValores"
        Public Shared TipoVacina As String = "D_TipoVacina"
        Public Shared TipoVacinaCorrespondeWinga As String = "D_TipoVacinaCorrespondeWinga"
        Public Shared TransferenciaAluno As String = "D_TransferenciaAluno"
        Public Shared Versao As String = "D_Versao"
        ''' <summary>
        ''' The DadosEscola family follows the D_ block. With case ignored, the underscore in "d_"
        ''' sorts before the a in "da".
        ''' </summary>
        Public Shared DadosEscolaBoolean As String = "DadosEscolaBooleans"
        Public Shared DadosEscolaDate As String = "DadosEscolaDates"
        Public Shared DadosEscolaFractal As String = "DadosEscolaFractals"
        Public Shared DadosEscolaGuid As String = "DadosEscolaGuids"
        Public Shared DadosEscolaInteger As String = "DadosEscolaIntegers"
        Public Shared DadosEscolaString As String = "DadosEscolaStrings"
        Public Shared DadosEscolaStructure As String = "DadosEscolaStructure"
        Public Shared DadosEscolaText As String = "DadosEscolaTexts"
        Public Shared DadosEscolaUnique As String = "DadosEscolaUniques"
        Public Shared DailyLogTaskPAABoolean As String = "DailyLogTaskPAABooleans"
        Public Shared DailyLogTaskPAADate As String = "DailyLogTaskPAADates"
        Public Shared DailyLogTaskPAAFractal As String = "DailyLogTaskPAAFractals"
        Public Shared DailyLogTaskPAAGuid As String = "DailyLogTaskPAAGuids"
        Public Shared DailyLogTaskPAAInteger As String = "DailyLogTaskPAAIntegers"
        Public Shared DailyLogTaskPAAString As String = "DailyLogTaskPAAStrings"
        Public Shared DailyLogTaskPAAStructure As String = "DailyLogTaskPAAStructure"
        Public Shared DailyLogTaskPAAText As String = "DailyLogTaskPAATexts"
        Public Shared DailyLogTaskPAAUnique As String = "DailyLogTaskPAAUniques"
        Public Shared DestinatarioComunicacaoSupervisorExterna As String = "DestinatarioComunicacaoSupervisorExterna"
        ''' <summary>
        ''' The DL54_ entries keep the prefix in both field and value. Ignoring case, "dl" sorts
        ''' after "de", so they come after DestinatarioComunicacaoSupervisorExterna.
        ''' </summary>
        Public Shared DL54_Acomodacao As String = "DL54_Acomodacao"
        Public Shared DL54_AcomodacaoAluno As String = "DL54_AcomodacaoAluno"
        Public Shared DL54_AcomodacaoAlunoLog As String = "DL54_AcomodacaoAlunoLog"
        Public Shared DL54_AcomodacaoCategorium As String = "DL54_AcomodacaoCategoria"
        Public Shared DL54_ConfiguracoesLog As String = "DL54_ConfiguracoesLog"
        Public Shared DL54_EquipaEMAEI As String = "DL54_EquipaEMAEI"
        Public Shared DL54_Estagio As String = "DL54_Estagio"
        Public Shared DL54_FundamentacaoAlunoDisciplina As String = "DL54_FundamentacaoAlunoDisciplina"
        Public Shared DL54_Medida As String = "DL54_Medida"
        Public Shared DL54_Processo As String = "DL54_Processo"
        Public Shared DL54_ProcessoLog As String = "DL54_ProcessoLog"
        Public Shared DL54_ProcessoMedida As String = "DL54_ProcessoMedidas"
        Public Shared DL54_QuestionarioResposta As String = "DL54_QuestionarioRespostas"
        Public Shared DL54_Responsavel As String = "DL54_Responsavel"
        Public Shared DL54_Sinalizacao As String = "DL54_Sinalizacao"
        ''' <summary>
        ''' The E_ entries drop the prefix from the field: EmailApagado holds "E_EmailApagado".
        ''' "E_…" values sort before "EmprestimoRecursos" because the underscore comes before m.
        ''' </summary>
        Public Shared EmailApagado As String = "E_EmailApagado"
        Public Shared EmailAssinatura As String = "E_EmailAssinatura"
        Public Shared EmailEnviado As String = "E_EmailEnviado"
        Public Shared EmailLog As String = "E_EmailLog"
        Public Shared EmailValidacao As String = "E_EmailValidacao"
        Public Shared EmprestimoRecurso As String = "EmprestimoRecursos"
        Public Shared EquipaBoolean As String = "EquipaBooleans"
        Public Shared EquipaDate As String = "EquipaDates"
        Public Shared EquipaFractal As String = "EquipaFractals"
        Public Shared EquipaGuid As String = "EquipaGuids"
        Public Shared EquipaInteger As String = "EquipaIntegers"
        Public Shared EquipaString As String = "EquipaStrings"
        Public Shared EquipaStructure As String = "EquipaStructure"
        Public Shared EquipaText As String = "EquipaTexts"
        Public Shared EquipaUnique As String = "EquipaUniques"
        ''' <summary>
        ''' This family's stem is "Escola…", while the single field Escola holds "D_Escola". Neither
        ''' is derived from the other. Tables.Escola and Tables.EscolaString ("EscolaStrings")
        ''' return unrelated strings despite their similar names.
        ''' </summary>
        Public Shared EscolaBoolean As String = "EscolaBooleans"
        Public Shared EscolaDate As String = "EscolaDates"
        Public Shared EscolaFractal As String = "EscolaFractals"
        Public Shared EscolaGuid As String = "EscolaGuids"
        Public Shared EscolaInteger As String = "EscolaIntegers"
        Public Shared EscolaString As String = "EscolaStrings"
        Public Shared EscolaStructure As String = "EscolaStructure"
        Public Shared EscolaText As String = "EscolaTexts"
        Public Shared EscolaUnique As String = "EscolaUniques"
        Public Shared EstruturaBoolean As String = "EstruturaBooleans"
        Public Shared EstruturaDate As String = "EstruturaDates"
        Public Shared EstruturaFractal As String = "EstruturaFractals"
        Public Shared EstruturaGuid As String = "EstruturaGuids"
        Public Shared EstruturaInteger As String = "EstruturaIntegers"
        Public Shared EstruturaString As String = "EstruturaStrings"
        Public Shared EstruturaStructure As String = "EstruturaStructure"
        Public Shared EstruturaText As String = "EstruturaTexts"
        Public Shared EstruturaUnique As String = "EstruturaUniques"
        ''' <summary>
        ''' Fornecedor and FornecedorApagado drop the F_ from the field but keep it in the value.
        ''' F_FornecedorCopium, on the next line but one, keeps F_ in its field name.
        ''' </summary>
        Public Shared Fornecedor As String = "F_Fornecedor"
        Public Shared FornecedorApagado As String = "F_FornecedorApagado"
        ''' <summary>
        ''' This value is written almost entirely in lower case, "f_fornecedorCopia", unlike the
        ''' capital "F_" of the two entries above. It still sorts after them because "f_fornecedora"
        ''' comes before "f_fornecedorc" when case is ignored. A case-sensitive comparison against
        ''' "F_FornecedorCopia" would not match.
        ''' </summary>
        Public Shared F_FornecedorCopium As String = "f_fornecedorCopia"
        ''' <summary>
        ''' The field prefix is Faturacao_ while the value prefix is FATURACAO_. The twelve
        ''' FATURACAO_ values run together, since they share that prefix and "fat" sorts after
        ''' "f_f".
        ''' </summary>
        Public Shared Faturacao_Agenda As String = "FATURACAO_Agenda"
        Public Shared Faturacao_AlunoCliente As String = "FATURACAO_AlunoCliente"
        Public Shared Faturacao_AlunoEmailInstitucional As String = "FATURACAO_AlunoEmailInstitucional"
        Public Shared Faturacao_ConfProdutoCiclo As String = "FATURACAO_ConfProdutoCiclo"
        Public Shared Faturacao_DocumentoDeLiquidacao As String = "FATURACAO_DocumentoDeLiquidacao"
        Public Shared Faturacao_DocumentoDeVenda As String = "FATURACAO_DocumentoDeVenda"
        Public Shared Faturacao_DocumentoIncobravel As String = "FATURACAO_DocumentoIncobravel"
        Public Shared Faturacao_DocumentoPendenteCC As String = "FATURACAO_DocumentoPendenteCC"
        Public Shared Faturacao_LinhaAgenda As String = "FATURACAO_LinhaAgenda"
        Public Shared Faturacao_LinhaDocumentoDeLiquidacao As String = "FATURACAO_LinhaDocumentoDeLiquidacao"
        Public Shared Faturacao_LinhaDocumentoDeVenda As String = "FATURACAO_LinhaDocumentoDeVenda"
        Public Shared Faturacao_LinhaDocumentoPendenteCC As String = "FATURACAO_LinhaDocumentoPendenteCC"
        ''' <summary>
        ''' Value order splits the nine Grafico fields in two. "GraficoPublicacoes…" sorts after
        ''' "GraficoIntegers" and before "GraficoStrings", because p falls between i and s. So
        ''' Boolean through Integer come here, and String through Unique follow the
        ''' GraficoPublicacoes family.
        ''' </summary>
        Public Shared GraficoBoolean As String = "GraficoBooleans"
        Public Shared GraficoDate As String = "GraficoDates"
        Public Shared GraficoFractal As String = "GraficoFractals"
        Public Shared GraficoGuid As String = "GraficoGuids"
        Public Shared GraficoInteger As String = "GraficoIntegers"
        Public Shared GraficoPublicacoesBoolean As String = "GraficoPublicacoesBooleans"
        Public Shared GraficoPublicacoesDate As String = "GraficoPublicacoesDates"
        Public Shared GraficoPublicacoesFractal As String = "GraficoPublicacoesFractals"
        Public Shared GraficoPublicacoesGuid As String = "GraficoPublicacoesGuids"
        Public Shared GraficoPublicacoesInteger As String = "GraficoPublicacoesIntegers"
        Public Shared GraficoPublicacoesString As String = "GraficoPublicacoesStrings"
        Public Shared GraficoPublicacoesStructure As String = "GraficoPublicacoesStructure"
        Public Shared GraficoPublicacoesText As String = "GraficoPublicacoesTexts"
        Public Shared GraficoPublicacoesUnique As String = "GraficoPublicacoesUniques"
        Public Shared GraficoString As String = "GraficoStrings"
        Public Shared GraficoStructure As String = "GraficoStructure"
        Public Shared GraficoText As String = "GraficoTexts"
        Public Shared GraficoUnique As String = "GraficoUniques"
        ''' <summary>
        ''' The H_ entries drop their prefix from the field. Sala holds "H_Sala" and HorarioData
        ''' holds "H_HorarioDatas". Only the initializer links each short field name to its prefixed
        ''' value.
        ''' </summary>
        Public Shared Horario As String = "H_Horario"
        Public Shared Horario_MigraPriCiclo2013 As String = "H_Horario_MigraPriCiclo2013"
        Public Shared HorarioData As String = "H_HorarioDatas"
        Public Shared HorarioDisciplina As String = "H_HorarioDisciplina"
        Public Shared HorarioModulo As String = "H_HorarioModulos"
        Public Shared HorarioProfessor As String = "H_HorarioProfessor"
        Public Shared HorarioTurma As String = "H_HorarioTurma"
        Public Shared Sala As String = "H_Sala"
        Public Shared HistoricoVerso As String = "HistoricoVersoes"
        ''' <summary>
        ''' The I_ block follows the same rule: IdentAluno holds "I_IdentAluno". The similar
        ''' Tmp_I_IdentAluno, near the end, holds the separate string "tmp_I_IdentAluno", which
        ''' sorts with the other "tmp_" values.
        ''' </summary>
        Public Shared BoletimVacina As String = "I_BoletimVacinas"
        Public Shared ContactosUrgentesAluno As String = "I_ContactosUrgentesAluno"
        Public Shared FamiliaAluno As String = "I_FamiliaAluno"
        Public Shared IdentAluno As String = "I_IdentAluno"
        Public Shared IdentAlunoLog As String = "I_IdentAlunoLog"
        Public Shared PreInscricaoAluno As String = "I_PreInscricaoAluno"
        Public Shared PreRegistoAluno As String = "I_PreRegistoAluno"
        Public Shared PreRegistoAlunoSecundario As String = "I_PreRegistoAlunoSecundario"
        Public Shared L_FiltrosRegular As String = "L_FiltrosRegular"
        ''' <summary>
        ''' The Log family is interleaved with LogFat, LoginDoAluno and LogPermanente. With case
        ''' ignored, "logf" falls between "logd" and "logfr", "login" between "logg" and "logint",
        ''' and "logp" between "logi" and "logs". Anyone collecting every Log* name has to read the
        ''' whole run from LogBoolean to LogUnique.
        ''' </summary>
        Public Shared LogBoolean As String = "LogBooleans"
        Public Shared LogDate As String = "LogDates"
        Public Shared LogFat As String = "LogFat"
        Public Shared LogFractal As String = "LogFractals"
        Public Shared LogGuid As String = "LogGuids"
        Public Shared LoginDoAluno As String = "LoginDoAluno"
        Public Shared LogInteger As String = "LogIntegers"
        Public Shared LogPermanente As String = "LogPermanente"
        Public Shared LogString As String = "LogStrings"
        Public Shared LogStructure As String = "LogStructure"
        Public Shared LogText As String = "LogTexts"
        Public Shared LogUnique As String = "LogUniques"
        ''' <summary>
        ''' The M_ entries drop the prefix from the field. They sort ahead of the Mandatos family,
        ''' since the underscore precedes the letter a.
        ''' </summary>
        Public Shared FicheiroRegistoDisciplinar As String = "M_FicheiroRegistoDisciplinar"
        Public Shared MapasEQAVET As String = "M_MapasEQAVET"
        Public Shared MatriculaComportamentoAluno As String = "M_MatriculaComportamentoAluno"
        Public Shared MatriculaComportamentoAlunoModulo As String = "M_MatriculaComportamentoAlunoModulo"
        Public Shared MensagemAluno As String = "M_MensagemAluno"
        Public Shared ParametroMega As String = "M_ParametroMega"
        Public Shared PedidoJustificaoFalta As String = "M_PedidoJustificaoFaltas"
        Public Shared PedidoJustificaoFaltas_Faltum As String = "M_PedidoJustificaoFaltas_Falta"
        Public Shared RegistoAprendizagemIntegradaConteudosLingua As String = "M_RegistoAprendizagemIntegradaConteudosLingua"
        Public Shared RegistoCertificadoAluno As String = "M_RegistoCertificadoAluno"
        Public Shared RegistoCidadaniaDesenvolvimento As String = "M_RegistoCidadaniaDesenvolvimento"
        Public Shared RegistoDisciplinar As String = "M_RegistoDisciplinar"
        ''' <summary>
        ''' RoteiroMoitum holds "M_RoteiroSybenia", and the field and value share only their first
        ''' word. The value must be read from the initializer, as no pattern links the two.
        ''' </summary>
        Public Shared RoteiroMoitum As String = "M_RoteiroSybenia"
        Public Shared RoteiroSybeniaDetalhe As String = "M_RoteiroSybeniaDetalhe"
        Public Shared MandatosBoolean As String = "MandatosBooleans"
        Public Shared MandatosDate As String = "MandatosDates"
        Public Shared MandatosFractal As String = "MandatosFractals"
        Public Shared MandatosGuid As String = "MandatosGuids"
        Public Shared MandatosInteger As String = "MandatosIntegers"
        Public Shared MandatosString As String = "MandatosStrings"
        Public Shared MandatosStructure As String = "MandatosStructure"
        Public Shared MandatosText As String = "MandatosTexts"
        Public Shared MandatosUnique As String = "MandatosUniques"
        Public Shared MatriculaDadosExtraBoolean As String = "MatriculaDadosExtraBooleans"
        Public Shared MatriculaDadosExtraDate As String = "MatriculaDadosExtraDates"
        Public Shared MatriculaDadosExtraFractal As String = "MatriculaDadosExtraFractals"
        Public Shared MatriculaDadosExtraGuid As String = "MatriculaDadosExtraGuids"
        Public Shared MatriculaDadosExtraInteger As String = "MatriculaDadosExtraIntegers"
        Public Shared MatriculaDadosExtraString As String = "MatriculaDadosExtraStrings"
        Public Shared MatriculaDadosExtraStructure As String = "MatriculaDadosExtraStructure"
        Public Shared MatriculaDadosExtraText As String = "MatriculaDadosExtraTexts"
        Public Shared MatriculaDadosExtraUnique As String = "MatriculaDadosExtraUniques"
        ''' <summary>
        ''' The field prefixes Me_ and Minicm_ are mixed case, while the values start with "ME_" and
        ''' "MINICM_". They sort after MatriculaDadosExtra because "me" and "mi" both follow "ma".
        ''' </summary>
        Public Shared Me_ManualEscolar As String = "ME_ManualEscolar"
        Public Shared Me_ManualEscolarAnoLetivo As String = "ME_ManualEscolarAnoLetivo"
        Public Shared Minicm_Candidatura As String = "MINICM_Candidatura"
        Public Shared Minicm_CandidaturasCab As String = "MINICM_CandidaturasCab"
        Public Shared Minicm_Log As String = "MINICM_Log"
        Public Shared Minicm_OfertaDaRede As String = "MINICM_OfertaDaRede"
        Public Shared ModelPersistence As String = "ModelPersistence"
        Public Shared MyBrivozaAutorizacao As String = "MyBrivozaAutorizacao"
        Public Shared MyBrivozaResultLog As String = "MyBrivozaResultLog"
        Public Shared Notificacao As String = "Notificacao"
        Public Shared O_LogOficio As String = "O_LogOficios"
        ''' <summary>
        ''' The P_ entries drop the prefix from the field and sort before the "PAA_" entries. With
        ''' case ignored, "p_" precedes "pa".
        ''' </summary>
        Public Shared CalendarioEquipaPedagogicaActa As String = "P_CalendarioEquipaPedagogicaActas"
        Public Shared CalendarioReunioesOrdemTrabalhoProfissional As String = "P_CalendarioReunioesOrdemTrabalhoProfissional"
        Public Shared CalendarioReunioesProfissional As String = "P_CalendarioReunioesProfissional"
        Public Shared NotificacaoApagadaProfessorLog As String = "P_NotificacaoApagadaProfessorLog"
        Public Shared NotificacaoProfessor As String = "P_NotificacaoProfessor"
        Public Shared PessoalNaoExportaSIGA_Unused As String = "P_PessoalNaoExportaSIGA_Unused"
        Public Shared ProfessorFaltum As String = "P_ProfessorFalta"
        ''' <summary>
        ''' The field prefix Paa_ stands for the value prefix "PAA_". A case-sensitive match against
        ''' "Paa_Ficheiro" would fail.
        ''' </summary>
        Public Shared Paa_Ficheiro As String = "PAA_Ficheiro"
        Public Shared Paa_ImageActivity As String = "PAA_ImageActivity"
        Public Shared Paa_KeyWordUtilizador As String = "PAA_KeyWordUtilizador"
        Public Shared Paa_Licenca As String = "PAA_Licenca"
        Public Shared Paa_Logo As String = "PAA_Logo"
        Public Shared PedidoAulaExtraBoolean As String = "PedidoAulaExtraBooleans"
        Public Shared PedidoAulaExtraDate As String = "PedidoAulaExtraDates"
        Public Shared PedidoAulaExtraFractal As String = "PedidoAulaExtraFractals"
        Public Shared PedidoAulaExtraGuid As String = "PedidoAulaExtraGuids"
        Public Shared PedidoAulaExtraInteger As String = "PedidoAulaExtraIntegers"
        Public Shared PedidoAulaExtraString As String = "PedidoAulaExtraStrings"
        Public Shared PedidoAulaExtraStructure As String = "PedidoAulaExtraStructure"
        Public Shared PedidoAulaExtraText As String = "PedidoAulaExtraTexts"
        Public Shared PedidoAulaExtraUnique As String = "PedidoAulaExtraUniques"
        Public Shared PedidoAulaReagendamentoBoolean As String = "PedidoAulaReagendamentoBooleans"
        Public Shared PedidoAulaReagendamentoDate As String = "PedidoAulaReagendamentoDates"
        Public Shared PedidoAulaReagendamentoFractal As String = "PedidoAulaReagendamentoFractals"
        Public Shared PedidoAulaReagendamentoGuid As String = "PedidoAulaReagendamentoGuids"
        Public Shared PedidoAulaReagendamentoInteger As String = "PedidoAulaReagendamentoIntegers"
        Public Shared PedidoAulaReagendamentoString As String = "PedidoAulaReagendamentoStrings"
        Public Shared PedidoAulaReagendamentoStructure As String = "PedidoAulaReagendamentoStructure"
        Public Shared PedidoAulaReagendamentoText As String = "PedidoAulaReagendamentoTexts"
        Public Shared PedidoAulaReagendamentoUnique As String = "PedidoAulaReagendamentoUniques"
        Public Shared PermissaoFuncionarioBoolean As String = "PermissaoFuncionarioBooleans"
        Public Shared PermissaoFuncionarioDate As String = "PermissaoFuncionarioDates"
        Public Shared PermissaoFuncionarioFractal As String = "PermissaoFuncionarioFractals"
        Public Shared PermissaoFuncionarioGuid As String = "PermissaoFuncionarioGuids"
        Public Shared PermissaoFuncionarioInteger As String = "PermissaoFuncionarioIntegers"
        Public Shared PermissaoFuncionarioString As String = "PermissaoFuncionarioStrings"
        Public Shared PermissaoFuncionarioStructure As String = "PermissaoFuncionarioStructure"
        Public Shared PermissaoFuncionarioText As String = "PermissaoFuncionarioTexts"
        Public Shared PermissaoFuncionarioUnique As String = "PermissaoFuncionarioUniques"
        Public Shared PlanoAnualBoolean As String = "PlanoAnualBooleans"
        Public Shared PlanoAnualDate As String = "PlanoAnualDates"
        Public Shared PlanoAnualFractal As String = "PlanoAnualFractals"
        Public Shared PlanoAnualGuid As String = "PlanoAnualGuids"
        Public Shared PlanoAnualInteger As String = "PlanoAnualIntegers"
        Public Shared PlanoAnualString As String = "PlanoAnualStrings"
        Public Shared PlanoAnualStructure As String = "PlanoAnualStructure"
        Public Shared PlanoAnualText As String = "PlanoAnualTexts"
        Public Shared PlanoAnualUnique As String = "PlanoAnualUniques"
        ''' <summary>
        ''' Another nine-member family. It sits after PlanoAnual because "q" follows "p". Its
        ''' Structure member holds "QRenovacaoResponseStructure" with no trailing s, as in every
        ''' family here.
        ''' </summary>
        Public Shared QRenovacaoResponseBoolean As String = "QRenovacaoResponseBooleans"
        Public Shared QRenovacaoResponseDate As String = "QRenovacaoResponseDates"
        Public Shared QRenovacaoResponseFractal As String = "QRenovacaoResponseFractals"
        Public Shared QRenovacaoResponseGuid As String = "QRenovacaoResponseGuids"
        Public Shared QRenovacaoResponseInteger As String = "QRenovacaoResponseIntegers"
        Public Shared QRenovacaoResponseString As String = "QRenovacaoResponseStrings"
        Public Shared QRenovacaoResponseStructure As String = "QRenovacaoResponseStructure"
        Public Shared QRenovacaoResponseText As String = "QRenovacaoResponseTexts"
        Public Shared QRenovacaoResponseUnique As String = "QRenovacaoResponseUniques"
        ''' <summary>
        ''' The R_ entries drop the prefix from the field, as in TipoRegisto holding
        ''' "R_TipoRegisto". They come before ReceivedStudent because the underscore sorts before e.
        ''' </summary>
        Public Shared ComportamentoAlunoRegistoDirectorTurma As String = "R_ComportamentoAlunoRegistoDirectorTurma"
        Public Shared RegistoDirectorTurma As String = "R_RegistoDirectorTurma"
        Public Shared TipoRegisto As String = "R_TipoRegisto"
        Public Shared ReceivedStudent As String = "ReceivedStudent"
        Public Shared ReferenciaGeradaDocFat As String = "ReferenciaGeradaDocFat"
        Public Shared RegistoComunicacaoV1Boolean As String = "RegistoComunicacaoV1Booleans"
        Public Shared RegistoComunicacaoV1Date As String = "RegistoComunicacaoV1Dates"
        Public Shared RegistoComunicacaoV1Fractal As String = "RegistoComunicacaoV1Fractals"
        Public Shared RegistoComunicacaoV1Guid As String = "RegistoComunicacaoV1Guids"
        Public Shared RegistoComunicacaoV1Integer As String = "RegistoComunicacaoV1Integers"
        Public Shared RegistoComunicacaoV1String As String = "RegistoComunicacaoV1Strings"
        Public Shared RegistoComunicacaoV1Structure As String = "RegistoComunicacaoV1Structure"
        Public Shared RegistoComunicacaoV1Text As String = "RegistoComunicacaoV1Texts"
        Public Shared RegistoComunicacaoV1Unique As String = "RegistoComunicacaoV1Uniques"
        Public Shared ResponsavelBoolean As String = "ResponsavelBooleans"
        Public Shared ResponsavelDate As String = "ResponsavelDates"
        Public Shared ResponsavelFractal As String = "ResponsavelFractals"
        Public Shared ResponsavelGuid As String = "ResponsavelGuids"
        Public Shared ResponsavelInteger As String = "ResponsavelIntegers"
        Public Shared ResponsavelString As String = "ResponsavelStrings"
        Public Shared ResponsavelStructure As String = "ResponsavelStructure"
        Public Shared ResponsavelText As String = "ResponsavelTexts"
        Public Shared ResponsavelUnique As String = "ResponsavelUniques"
        ''' <summary>
        ''' The S_ entries drop the prefix from the field. SMSEnviado holds "S_SMSEnviado" and
        ''' SumarioSMSEnviado holds "S_SumarioSMSEnviado", two distinct strings.
        ''' </summary>
        Public Shared SMSEnviado As String = "S_SMSEnviado"
        Public Shared SumarioAdenda As String = "S_SumarioAdenda"
        Public Shared SumarioAdendaConsultum As String = "S_SumarioAdendaConsulta"
        Public Shared SumarioAdendaLog As String = "S_SumarioAdendaLog"
        Public Shared SumarioAdendaMensagem As String = "S_SumarioAdendaMensagem"
        Public Shared SumarioAdendaMensagemAnexo As String = "S_SumarioAdendaMensagemAnexo"
        Public Shared SumarioSMSEnviado As String = "S_SumarioSMSEnviado"
        Public Shared SendedStudent As String = "SendedStudent"
        ''' <summary>
        ''' SisoDbIdentity holds the plural "SisoDbIdentities". It sorts between SendedStudent and
        ''' the StudentResponse family because "si" falls between "se" and "st".
        ''' </summary>
        Public Shared SisoDbIdentity As String = "SisoDbIdentities"
        Public Shared StudentResponseBoolean As String = "StudentResponseBooleans"
        Public Shared StudentResponseDate As String = "StudentResponseDates"
        Public Shared StudentResponseFractal As String = "StudentResponseFractals"
        Public Shared StudentResponseGuid As String = "StudentResponseGuids"
        Public Shared StudentResponseInteger As String = "StudentResponseIntegers"
        Public Shared StudentResponseString As String = "StudentResponseStrings"
        Public Shared StudentResponseStructure As String = "StudentResponseStructure"
        Public Shared StudentResponseText As String = "StudentResponseTexts"
        Public Shared StudentResponseUnique As String = "StudentResponseUniques"
        ''' <summary>
        ''' These values begin with lower-case "tmp_" while the fields begin with Tmp_. They sort
        ''' before the Turma family since "tm" precedes "tu". Tmp_I_IdentAlunov2 and
        ''' Tmp_I_IdentAluno hold separate strings that differ only by the "v2" ending.
        ''' </summary>
        Public Shared Tmp_D_EncarregadoEducacaov2 As String = "tmp_D_EncarregadoEducacaov2"
        Public Shared Tmp_I_IdentAluno As String = "tmp_I_IdentAluno"
        Public Shared Tmp_I_IdentAluno_DataNascFiliacaoAlterada As String = "tmp_I_IdentAluno_DataNascFiliacaoAlteradas"
        Public Shared Tmp_I_IdentAlunov2 As String = "tmp_I_IdentAlunov2"
        Public Shared TurmaBoolean As String = "TurmaBooleans"
        Public Shared TurmaDate As String = "TurmaDates"
        Public Shared TurmaFractal As String = "TurmaFractals"
        Public Shared TurmaGuid As String = "TurmaGuids"
        Public Shared TurmaInteger As String = "TurmaIntegers"
        Public Shared TurmaString As String = "TurmaStrings"
        Public Shared TurmaStructure As String = "TurmaStructure"
        Public Shared TurmaText As String = "TurmaTexts"
        Public Shared TurmaUnique As String = "TurmaUniques"
        ''' <summary>
        ''' The U_ block drops the prefix from the field and comes last. With case ignored, "u_" is
        ''' the greatest leading pair among the values, so ChangePasswordToken holds
        ''' "U_ChangePasswordToken" despite its field starting with C.
        ''' </summary>
        Public Shared ChangePasswordToken As String = "U_ChangePasswordToken"
        Public Shared Parentesco As String = "U_Parentesco"
        Public Shared RelacaoUtilizadorExternoAluno As String = "U_RelacaoUtilizadorExternoAluno"
        ''' <summary>
        ''' The last entry. A new name is added as another Public Shared String at the place its
        ''' value sorts. Nothing inside the structure refers to any field, so an added or changed
        ''' entry has effect only through the code that reads it.
        ''' </summary>
        Public Shared UtilizadorExterno As String = "U_UtilizadorExterno"

    End Structure

End Namespace
