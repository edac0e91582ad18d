' Holds, as shared string fields of one structure, the fixed names listed under the '# Tabelas'
' group headings. Each group's values share one prefix: A_, C_, CA_, D_, E_, M_, P_, V_ and Z_.
' Nothing here reads, builds or checks a name. Other code reads a field such as Tables.Curso
' straight from the type, without creating an instance, so every reader sees the same storage. The
' fields are Shared and not Const or ReadOnly, so an assignment anywhere in the program changes
' the value that every later reader gets. Their literal values are set once, before the type's
' shared members are first used.
Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Shared members belong to the type, not to a value of it. Declaring, copying or passing a Tables
''' therefore carries only x, and every Shared field stays a single program-wide slot. Renaming a
''' field breaks its callers at compile time, but changing its string only changes what they receive
''' at run time.
''' </summary>
Public Structure Tables

  ''' <summary>
  ''' A Visual Basic structure must declare at least one instance field or event. x is the only
  ''' instance member here, so removing it without adding another stops the structure from
  ''' compiling. It starts at 0 in each new Tables, and nothing in this type reads or writes it.
  ''' </summary>
  Public x As Integer

  '# Tabelas ProfijAvaliacoes
  Public Shared AlunosProfessorDisciplinasSalaDeEstudo As String = "A_AlunosProfessorDisciplinasSalaDeEstudo"
  ''' <summary>
  ''' A field's name is often not its value with the prefix removed. In this group
  ''' CategoriasDificuldade, Dificuldade, EpocasLectiva and RelatoriosApoio hold strings that end in
  ''' s, while this field's value matches its name exactly. When mapping a stored name back to a
  ''' field, search for the literal string rather than deriving it from the field name.
  ''' </summary>
  Public Shared AlunosSalaDeEstudo As String = "A_AlunosSalaDeEstudo"
  ''' <summary>
  ''' Holds "A_CategoriasDificuldades", so the field name plus the prefix gives
  ''' "A_CategoriasDificuldade", which is one letter short of the actual value.
  ''' </summary>
  Public Shared CategoriasDificuldade As String = "A_CategoriasDificuldades"
  Public Shared Dificuldade As String = "A_Dificuldades"
  Public Shared DificuldadesRelatorio As String = "A_DificuldadesRelatorio"
  Public Shared DisciplinasSalaDeEstudo As String = "A_DisciplinasSalaDeEstudo"
  ''' <summary>
  ''' Holds "A_EpocasLectivas". Any change to the literal takes effect only for reads made after the
  ''' structure's shared fields are initialised, and the same is true of a runtime assignment.
  ''' </summary>
  Public Shared EpocasLectiva As String = "A_EpocasLectivas"
  Public Shared FichaApoio As String = "A_FichaApoio"
  Public Shared HabilitacoesProfij As String = "A_HabilitacoesProfij"
  Public Shared LinhaHabilitacaoDisciplina As String = "A_LinhaHabilitacaoDisciplina"
  Public Shared LinhaHabilitacaoModulo As String = "A_LinhaHabilitacaoModulo"
  Public Shared LinhasApoio As String = "A_LinhasApoio"
  ''' <summary>
  ''' Holds the same text as AlunosProfessorDisciplinasSalaDeEstudo without its leading "Alunos".
  ''' The two strings differ only in that prefix, so a prefix or substring match would confuse them
  ''' where an exact comparison would not.
  ''' </summary>
  Public Shared ProfessorDisciplinasSalaDeEstudo As String = "A_ProfessorDisciplinasSalaDeEstudo"
  Public Shared PropostaDeApoio As String = "A_PropostaDeApoio"
  Public Shared RelatoriosApoio As String = "A_RelatoriosApoios"
  Public Shared SalaDeEstudo As String = "A_SalaDeEstudo"
  Public Shared SumarioApoioIndividual As String = "A_SumarioApoioIndividual"
  Public Shared SumarioFaltaApoioIndividual As String = "A_SumarioFaltaApoioIndividual"
  Public Shared SumariosFaltaSalaDeEstudo As String = "A_SumariosFaltaSalaDeEstudo"
  Public Shared SumariosSalaDeEstudo As String = "A_SumariosSalaDeEstudo"
  Public Shared TipoApoio As String = "A_TipoApoio"
  '# Tabelas ProfijAdmin
  Public Shared AreaParametroCurriculoDisciplina As String = "C_AreaParametroCurriculoDisciplina"
  ''' <summary>
  ''' The C_ group starts with the unnumbered AreaParametroCurriculoDisciplina line above this one.
  ''' Its values follow the same pattern as the A_ group: the prefix, then usually the field name,
  ''' sometimes with extra letters at the end.
  ''' </summary>
  Public Shared AreaParametroCurriculoModulo As String = "C_AreaParametroCurriculoModulo"
  ''' <summary>
  ''' Holds "C_BotoesImpressaoVisiveis": the value ends in s while the field name ends in Visivei.
  ''' </summary>
  Public Shared BotoesImpressaoVisivei As String = "C_BotoesImpressaoVisiveis"
  ''' <summary>
  ''' The field name and the value share the same spelling, ConficuracaoImpressaoDiploma. A search
  ''' for the more common Configuracao spelling will find neither of them.
  ''' </summary>
  Public Shared ConficuracaoImpressaoDiploma As String = "C_ConficuracaoImpressaoDiploma"
  ''' <summary>
  ''' Each field in this group that ends in _Unused holds a value ending in lowercase "_unused".
  ''' Code that compares these names with case sensitivity has to match that casing exactly.
  ''' </summary>
  Public Shared ConfiguracaoAlunoTurma_Unused As String = "C_ConfiguracaoAlunoTurma_unused"
  Public Shared ConfiguracaoAvaliacaoTurma_Unused As String = "C_ConfiguracaoAvaliacaoTurma_unused"
  Public Shared ConfiguracaoGraficosSecundario As String = "C_ConfiguracaoGraficosSecundario"
  Public Shared ConfiguracaoSMSTurma_Unused As String = "C_ConfiguracaoSMSTurma_unused"
  Public Shared ConfiguracaoSumarioTurma_Unused As String = "C_ConfiguracaoSumarioTurma_unused"
  Public Shared CorrespondenciaTipoDisciplinasSecundario As String = "C_CorrespondenciaTipoDisciplinasSecundario"
  Public Shared Curso As String = "C_Curso"
  Public Shared CursoContratoFormacao As String = "C_CursoContratoFormacao"
  Public Shared Disciplina As String = "C_Disciplina"
  ''' <summary>
  ''' Holds "C_DisciplinaENES" with a trailing S, yet EquivalenciaNotasENE and NumeroInternoENE hold
  ''' values ending in ENE with no S. No rule turns these field names into their values.
  ''' </summary>
  Public Shared DisciplinaENE As String = "C_DisciplinaENES"
  Public Shared DisciplinasOfertaEscola As String = "C_DisciplinasOfertaEscola"
  Public Shared DisciplinasSecundarioOfertaEscola As String = "C_DisciplinasSecundarioOfertaEscola"
  Public Shared DistribuicaoCurricular As String = "C_DistribuicaoCurricular"
  Public Shared DistribuicaoModular As String = "C_DistribuicaoModular"
  Public Shared EquivalenciaNotasENE As String = "C_EquivalenciaNotasENE"
  Public Shared MatrizCurricular As String = "C_MatrizCurricular"
  Public Shared MatrizExame As String = "C_MatrizExame"
  Public Shared MatrizModular As String = "C_MatrizModular"
  Public Shared MediaAnoComponenteProfij As String = "C_MediaAnoComponenteProfij"
  Public Shared NumeroInternoENE As String = "C_NumeroInternoENE"
  ''' <summary>
  ''' Holds "C_OpcaoDisciplinasPorCurso", identical to the field name after the prefix. This field
  ''' has a near-namesake in this group: Curso holds just "C_Curso".
  ''' </summary>
  Public Shared OpcaoDisciplinasPorCurso As String = "C_OpcaoDisciplinasPorCurso"
  Public Shared ParametroAvaliacao As String = "C_ParametroAvaliacao"
  Public Shared ParametroCurriculoDisciplina As String = "C_ParametroCurriculoDisciplina"
  Public Shared ParametroCurriculoModulo As String = "C_ParametroCurriculoModulo"
  Public Shared ParametroSecundario As String = "C_ParametroSecundario"
  Public Shared PermissaoUtilizador As String = "C_PermissaoUtilizador"
  Public Shared TipoAvaliacaoSecundario As String = "C_TipoAvaliacaoSecundario"
  Public Shared TipoDisciplinaSecundario As String = "C_TipoDisciplinaSecundario"
  '# Tabelas ProfijCaderneta
  Public Shared AnosDescritore As String = "CA_AnosDescritores"
  Public Shared AtividadesMeta As String = "CA_AtividadesMetas"
  ''' <summary>
  ''' Holds "CA_AvaliacaoMetas". AvaliacaoMetum in the D_ group holds "D_AvaliacaoMeta", so two
  ''' fields with close names point at different strings. Pick between them by prefix, not by how
  ''' the field name reads.
  ''' </summary>
  Public Shared AvaliacaoMeta As String = "CA_AvaliacaoMetas"
  ''' <summary>
  ''' Holds "CA_Avaliacoes". The field name Avaliaco is shorter than the value by more than one
  ''' trailing letter.
  ''' </summary>
  Public Shared Avaliaco As String = "CA_Avaliacoes"
  Public Shared ConfiguracaoTitulosPrograma As String = "CA_ConfiguracaoTitulosProgramas"
  Public Shared ConfiguracoesMeta As String = "CA_ConfiguracoesMetas"
  Public Shared ConfiguracoesObsMonitorizacao As String = "CA_ConfiguracoesObsMonitorizacao"
  Public Shared ConfiguracoesPlanificaco As String = "CA_ConfiguracoesPlanificacoes"
  ''' <summary>
  ''' Holds "CA_ConfiguracoesSintesesCaderneta". The field name ends in Cadernetum, and the two
  ''' SintesesGlobais fields further down follow the same pairing.
  ''' </summary>
  Public Shared ConfiguracoesSintesesCadernetum As String = "CA_ConfiguracoesSintesesCaderneta"
  Public Shared Conteudo As String = "CA_Conteudos"
  Public Shared CorrespondenciaValorAvaliacao As String = "CA_CorrespondenciaValorAvaliacao"
  Public Shared Descritore As String = "CA_Descritores"
  ''' <summary>
  ''' Holds "CA_DescritorMetaDia". The next three fields cover the same stem with other endings:
  ''' DescritorMetaMe holds "CA_DescritorMetaMes", and the two TempoLetivo fields match their values
  ''' after the prefix.
  ''' </summary>
  Public Shared DescritorMetaDium As String = "CA_DescritorMetaDia"
  Public Shared DescritorMetaMe As String = "CA_DescritorMetaMes"
  Public Shared DescritorMetaPeriodo As String = "CA_DescritorMetaPeriodo"
  Public Shared DescritorMetaTempoLetivo As String = "CA_DescritorMetaTempoLetivo"
  ''' <summary>
  ''' The longest value in this run is "CA_DescritorMetaTempoLetivoRecurso".
  ''' DescritorMetaTempoLetivo, on the line above, holds a string that is a prefix of it, so a
  ''' starts-with test on that shorter name also matches this one.
  ''' </summary>
  Public Shared DescritorMetaTempoLetivoRecurso As String = "CA_DescritorMetaTempoLetivoRecurso"
  Public Shared DiasTemposLectivo As String = "CA_DiasTemposLectivos"
  Public Shared Dominio As String = "CA_Dominios"
  Public Shared ItemsAvaliacao As String = "CA_ItemsAvaliacao"
  ''' <summary>
  ''' Holds "CA_MatriculaFaltaDiaria". MatriculaFaltum in the M_ group holds "M_MatriculaFalta", so
  ''' both groups hold names built on MatriculaFalta.
  ''' </summary>
  Public Shared MatriculaFaltaDiarium As String = "CA_MatriculaFaltaDiaria"
  Public Shared Meta As String = "CA_Metas"
  Public Shared MetasPercentagen As String = "CA_MetasPercentagens"
  Public Shared Monitorizacao As String = "CA_Monitorizacao"
  Public Shared MonitorizacaoCreche As String = "CA_MonitorizacaoCreche"
  ''' <summary>
  ''' MonitorizacaoCreche, MonitorizacaoCrecheDium and MonitorizacaoDium hold three distinct strings
  ''' that share the "CA_Monitorizacao" start. Only exact comparison tells them and the plain
  ''' Monitorizacao value apart.
  ''' </summary>
  Public Shared MonitorizacaoCrecheDium As String = "CA_MonitorizacaoCrecheDia"
  Public Shared MonitorizacaoDium As String = "CA_MonitorizacaoDia"
  Public Shared MonitorizacaoMeta As String = "CA_MonitorizacaoMetas"
  Public Shared ObservacoesDescritoresMonitorizacao As String = "CA_ObservacoesDescritoresMonitorizacao"
  Public Shared OfertaAlunoCreche As String = "CA_OfertaAlunoCreche"
  Public Shared PermicoesActividadesDia As String = "CA_PermicoesActividadesDias"
  ''' <summary>
  ''' PlanificacaoAnual, PlanificacaoMensal and PlanificacaoSemanal hold values identical to their
  ''' field names after the CA_ prefix, unlike ConfiguracoesPlanificaco, whose value ends in
  ''' Planificacoes.
  ''' </summary>
  Public Shared PlanificacaoAnual As String = "CA_PlanificacaoAnual"
  Public Shared PlanificacaoMensal As String = "CA_PlanificacaoMensal"
  Public Shared PlanificacaoSemanal As String = "CA_PlanificacaoSemanal"
  Public Shared PortfolioAluno As String = "CA_PortfolioAluno"
  Public Shared ProfessorSumarioDiario As String = "CA_ProfessorSumarioDiario"
  Public Shared Recurso As String = "CA_Recursos"
  Public Shared RecursosDiasTempo As String = "CA_RecursosDiasTempos"
  Public Shared RelacionamentosResultado As String = "CA_RelacionamentosResultados"
  Public Shared ResultadosData As String = "CA_ResultadosDatas"
  Public Shared ResultadosEsperado As String = "CA_ResultadosEsperados"
  Public Shared SintesesDisciplinaFinal As String = "CA_SintesesDisciplinaFinal"
  Public Shared SintesesDisciplinaIntercalare As String = "CA_SintesesDisciplinaIntercalares"
  Public Shared SintesesDominiosFinal As String = "CA_SintesesDominiosFinal"
  Public Shared SintesesGlobaisFinalCadernetum As String = "CA_SintesesGlobaisFinalCaderneta"
  Public Shared SintesesGlobaisIntercalarCadernetum As String = "CA_SintesesGlobaisIntercalarCaderneta"
  Public Shared TransicoesCreche As String = "CA_TransicoesCreche"
  '# Tabelas ProfijDefinicoes
  Public Shared ActividadesNaoLectiva As String = "D_ActividadesNaoLectivas"
  ''' <summary>
  ''' Second field of the D_ group, which starts with ActividadesNaoLectiva holding
  ''' "D_ActividadesNaoLectivas". Like the groups above, several names here drop a trailing s or end
  ''' in um where their value ends in a.
  ''' </summary>
  Public Shared AutocarroEscolar As String = "D_AutocarroEscolar"
  Public Shared AvaliacaoMatricula As String = "D_AvaliacaoMatricula"
  ''' <summary>
  ''' Holds "D_AvaliacaoMeta", not the "CA_AvaliacaoMetas" held by AvaliacaoMeta. DescritorMetum,
  ''' DominioMetum and ObjectivoMetum in this group likewise hold values ending in Meta.
  ''' </summary>
  Public Shared AvaliacaoMetum As String = "D_AvaliacaoMeta"
  Public Shared AvaliacaoQualitativaNivelEnsino As String = "D_AvaliacaoQualitativaNivelEnsino"
  Public Shared Configuracao As String = "D_Configuracao"
  Public Shared ConfiguracaoCertificadoProfijFolha1 As String = "D_ConfiguracaoCertificadoProfijFolha1"
  Public Shared ConfiguracaoCertificadoProfijFolha2 As String = "D_ConfiguracaoCertificadoProfijFolha2"
  Public Shared ConfiguracaoDiplomaProfij As String = "D_ConfiguracaoDiplomaProfij"
  Public Shared DescritorMetum As String = "D_DescritorMeta"
  Public Shared DisciplinasENEB As String = "D_DisciplinasENEB"
  Public Shared DisciplinaTurmaMISI As String = "D_DisciplinaTurmaMISI"
  Public Shared DisciplinaTurmaMISIAluno As String = "D_DisciplinaTurmaMISIAlunos"
  Public Shared DominioMetum As String = "D_DominioMeta"
  ''' <summary>
  ''' Holds "D_Empresas", while MonitorEmpresa and ProtocoloEmpresa hold values ending in the
  ''' singular Empresa.
  ''' </summary>
  Public Shared Empresa As String = "D_Empresas"
  Public Shared EpocasMatriculaElectronica As String = "D_EpocasMatriculaElectronica"
  Public Shared EscolaAutonomiaMISI As String = "D_EscolaAutonomiaMISI"
  Public Shared EscolaCaracterizacaoMISI As String = "D_EscolaCaracterizacaoMISI"
  Public Shared EscolaContratoMISI As String = "D_EscolaContratoMISI"
  Public Shared EscolaEntidadeElementosMISI As String = "D_EscolaEntidadeElementosMISI"
  Public Shared EscolaParalelismoMISI As String = "D_EscolaParalelismoMISI"
  Public Shared ExportacaoIGEFE As String = "D_ExportacaoIGEFE"
  ''' <summary>
  ''' Holds "D_ExportacaoIGEFELog", which starts with the full text of ExportacaoIGEFE's value. The
  ''' same holds for ExportacaoMISILOG, whose LOG is upper case, against ExportacaoMISI.
  ''' </summary>
  Public Shared ExportacaoIGEFELog As String = "D_ExportacaoIGEFELog"
  Public Shared ExportacaoMISI As String = "D_ExportacaoMISI"
  Public Shared ExportacaoMISIDadosPreEscolar As String = "D_ExportacaoMISIDadosPreEscolar"
  Public Shared ExportacaoMISILOG As String = "D_ExportacaoMISILOG"
  Public Shared InscricaoProvasEquivFreq As String = "D_InscricaoProvasEquivFreq"
  Public Shared InteracaoSIGELOG As String = "D_InteracaoSIGELOG"
  Public Shared InteracaoSIGELOGEscola As String = "D_InteracaoSIGELOGEscolas"
  Public Shared LicencaWeb As String = "D_LicencaWeb"
  ''' <summary>
  ''' The field is named Log and holds "D_Log". Inside this structure the bare name Log refers to
  ''' this shared string field.
  ''' </summary>
  Public Shared Log As String = "D_Log"
  Public Shared LogVersao As String = "D_LogVersao"
  Public Shared MonitorEmpresa As String = "D_MonitorEmpresa"
  ''' <summary>
  ''' MotivoDisciplinar_Unused, PenaDisciplinar_Unused and RegistoExames1Ciclo_Unused all hold
  ''' values ending in lowercase "_unused".
  ''' </summary>
  Public Shared MotivoDisciplinar_Unused As String = "D_MotivoDisciplinar_unused"
  Public Shared MotivoNaoSujeitoAvaliacao As String = "D_MotivoNaoSujeitoAvaliacao"
  Public Shared ObjectivoMetum As String = "D_ObjectivoMeta"
  Public Shared ParagemAutocarro As String = "D_ParagemAutocarro"
  Public Shared PenaDisciplinar_Unused As String = "D_PenaDisciplinar_unused"
  Public Shared ProtocoloEmpresa As String = "D_ProtocoloEmpresa"
  Public Shared Protocolo As String = "D_Protocolos"
  Public Shared RegistoExame As String = "D_RegistoExames"
  Public Shared RegistoExames1Ciclo_Unused As String = "D_RegistoExames1Ciclo_unused"
  ''' <summary>
  ''' Holds "D_RegistoExames2_3Ciclo_Copia". The field name ends in _Copium and the value in _Copia,
  ''' so the two differ even past the prefix.
  ''' </summary>
  Public Shared RegistoExames2_3Ciclo_Copium As String = "D_RegistoExames2_3Ciclo_Copia"
  Public Shared RegistoProvasEquivFreq As String = "D_RegistoProvasEquivFreq"
  Public Shared RegulamentoCEFECT As String = "D_RegulamentoCEFECT"
  Public Shared RegulamentoPAF As String = "D_RegulamentoPAF"
  Public Shared SumarioPlanificacao As String = "D_SumarioPlanificacao"
  Public Shared TabelaAvaliacaoAlinea As String = "D_TabelaAvaliacaoAlineas"
  Public Shared TabelaAvaliacaoQuantitativaQualitativa As String = "D_TabelaAvaliacaoQuantitativaQualitativa"
  Public Shared TempoLectivo As String = "D_TempoLectivo"
  Public Shared TempoLectivoTurma As String = "D_TempoLectivoTurma"
  ''' <summary>
  ''' Versao, VersaoCadernetum and VersaoProfij hold "D_Versao", "D_VersaoCaderneta" and
  ''' "D_VersaoProfij". LogVersao holds "D_LogVersao", which contains "D_Versao" only after its
  ''' first four characters.
  ''' </summary>
  Public Shared Versao As String = "D_Versao"
  Public Shared VersaoCadernetum As String = "D_VersaoCaderneta"
  Public Shared VersaoProfij As String = "D_VersaoProfij"
  '# Tabelas ProfijEducacaoEspecial
  Public Shared FactoresNEE As String = "E_FactoresNEE"
  ''' <summary>
  ''' The E_ group has four fields, starting with FactoresNEE above. Each value is its field name
  ''' after "E_" and ends in NEE.
  ''' </summary>
  Public Shared LinhasProcessoNEE As String = "E_LinhasProcessoNEE"
  Public Shared ProcessoNEE As String = "E_ProcessoNEE"
  Public Shared RelatoriosNEE As String = "E_RelatoriosNEE"
  '# Tabelas ProfijSecretaria
  Public Shared AdicaoCurriculoAluno As String = "M_AdicaoCurriculoAluno"
  ''' <summary>
  ''' Second field of the M_ group, the largest here; AdicaoCurriculoAluno above starts it. Values
  ''' keep the M_ prefix throughout, and several field names drop a trailing s, as with
  ''' AlunoFaltasNotasApagada, which holds "M_AlunoFaltasNotasApagadas".
  ''' </summary>
  Public Shared AlunoEmApoio As String = "M_AlunoEmApoio"
  Public Shared AlunoFaltasNotasApagada As String = "M_AlunoFaltasNotasApagadas"
  Public Shared AlunosBlocosReuniaoEncarregadoEducacao As String = "M_AlunosBlocosReuniaoEncarregadoEducacao"
  Public Shared AvaliacaoMatriculaTurma As String = "M_AvaliacaoMatriculaTurma"
  Public Shared BlocosReuniaoEncarregadoEducacao As String = "M_BlocosReuniaoEncarregadoEducacao"
  Public Shared ConfirmacoesBlocosReuniaoEncarregadoEducacao As String = "M_ConfirmacoesBlocosReuniaoEncarregadoEducacao"
  Public Shared ContratoAlunoEmpresa As String = "M_ContratoAlunoEmpresa"
  ''' <summary>
  ''' Holds "M_EquipaPedagogicaActas". EquipaPedagogicaAtasFicheiro, four lines down, holds a value
  ''' spelled with Atas rather than Actas, so a search on either spelling alone misses one of them.
  ''' </summary>
  Public Shared EquipaPedagogicaActa As String = "M_EquipaPedagogicaActas"
  Public Shared EquipaPedagogicaActasOrdemTrabalho As String = "M_EquipaPedagogicaActasOrdemTrabalhos"
  Public Shared EquipaPedagogicaActasOutrosElemento As String = "M_EquipaPedagogicaActasOutrosElementos"
  Public Shared EquipaPedagogicaAtasFicheiro As String = "M_EquipaPedagogicaAtasFicheiro"
  Public Shared EquipaPedagogicaSintese As String = "M_EquipaPedagogicaSinteses"
  Public Shared EquipaPedagogicaSintesesIntercalare As String = "M_EquipaPedagogicaSintesesIntercalares"
  Public Shared EstatutoAlunoMedidasCorrectiva As String = "M_EstatutoAlunoMedidasCorrectivas"
  Public Shared EstatutoAlunoMedidasCorrectivasModulo As String = "M_EstatutoAlunoMedidasCorrectivasModulo"
  Public Shared EstatutoAlunoProvasRecuperacao As String = "M_EstatutoAlunoProvasRecuperacao"
  Public Shared EstatutoAlunoProvasRecuperacaoModulo As String = "M_EstatutoAlunoProvasRecuperacaoModulo"
  Public Shared ExameSecundario As String = "M_ExameSecundario"
  ''' <summary>
  ''' FicheiroRegistoDisciplinar_Unused holds a lowercase "_unused" ending, like the other _Unused
  ''' fields in this group except Manual_Unused.
  ''' </summary>
  Public Shared FicheiroRegistoDisciplinar_Unused As String = "M_FicheiroRegistoDisciplinar_unused"
  Public Shared Habilitacao As String = "M_Habilitacao"
  Public Shared LigacaoExameDisciplinaENE As String = "M_LigacaoExameDisciplinaENES"
  Public Shared LinhaCompCurricular As String = "M_LinhaCompCurricular"
  Public Shared LinhaMatricula As String = "M_LinhaMatricula"
  Public Shared LinhaMatriculaApagadaEA As String = "M_LinhaMatriculaApagadaEA"
  Public Shared LinhaMatriculaModulo As String = "M_LinhaMatriculaModulo"
  Public Shared LinhaMatriculaNota As String = "M_LinhaMatriculaNotas"
  ''' <summary>
  ''' LinhaMatriculaNota, LinhaMatriculaNotasIntercalare, LinhaMatriculaNotasModulo and
  ''' LinhaMatriculaNotasSecundario hold four strings that share "M_LinhaMatriculaNota". Only the
  ''' first stops there with an s, giving "M_LinhaMatriculaNotas".
  ''' </summary>
  Public Shared LinhaMatriculaNotasIntercalare As String = "M_LinhaMatriculaNotasIntercalares"
  Public Shared LinhaMatriculaNotasModulo As String = "M_LinhaMatriculaNotasModulo"
  Public Shared LinhaMatriculaNotasSecundario As String = "M_LinhaMatriculaNotasSecundario"
  ''' <summary>
  ''' Holds "M_Manual_Unused" with a capital U, while every other _Unused field holds a value ending
  ''' in lowercase "_unused". A case-sensitive comparison against either spelling fails for the
  ''' other.
  ''' </summary>
  Public Shared Manual_Unused As String = "M_Manual_Unused"
  Public Shared Matricula As String = "M_Matricula"
  Public Shared MatriculaAlunoAssiduidadeCEFECT As String = "M_MatriculaAlunoAssiduidadeCEFECT"
  Public Shared MatriculaAlunoCEFECT As String = "M_MatriculaAlunoCEFECT"
  Public Shared MatriculaAlunoPAF As String = "M_MatriculaAlunoPAF"
  Public Shared MatriculaAlunoPAFJuri As String = "M_MatriculaAlunoPAFJuri"
  ''' <summary>
  ''' Holds "M_MatriculaAlunoPAFJuriActa". The two fields above it hold "M_MatriculaAlunoPAF" and
  ''' "M_MatriculaAlunoPAFJuri", each a leading part of the next.
  ''' </summary>
  Public Shared MatriculaAlunoPAFJuriActum As String = "M_MatriculaAlunoPAFJuriActa"
  Public Shared MatriculaAlunosRepetente As String = "M_MatriculaAlunosRepetentes"
  Public Shared MatriculaComportamentoAluno_Unused As String = "M_MatriculaComportamentoAluno_unused"
  Public Shared MatriculaComportamentoAlunoModulo_Unused As String = "M_MatriculaComportamentoAlunoModulo_unused"
  Public Shared MatriculaDecLei357 As String = "M_MatriculaDecLei357"
  Public Shared MatriculaDecLei357Disciplina As String = "M_MatriculaDecLei357Disciplina"
  ''' <summary>
  ''' Holds "M_MatriculaFalta". The next four fields extend this text with AulasApoio, Modulo,
  ''' sApagadas and so on, so only exact matching picks this one.
  ''' </summary>
  Public Shared MatriculaFaltum As String = "M_MatriculaFalta"
  Public Shared MatriculaFaltaAulasApoio As String = "M_MatriculaFaltaAulasApoio"
  Public Shared MatriculaFaltaModulo As String = "M_MatriculaFaltaModulo"
  Public Shared MatriculaFaltasApagada As String = "M_MatriculaFaltasApagadas"
  Public Shared MatriculaNotasApagada As String = "M_MatriculaNotasApagadas"
  ''' <summary>
  ''' Holds "M_MatriculaRefeicoes"; the field name Refeico is shorter than the value's ending.
  ''' </summary>
  Public Shared MatriculaRefeico As String = "M_MatriculaRefeicoes"
  Public Shared MatriculaRegistoAvaliacao As String = "M_MatriculaRegistoAvaliacao"
  Public Shared MatriculaRegistoAvaliacaoModulo As String = "M_MatriculaRegistoAvaliacaoModulo"
  Public Shared MatriculaSecundarioExtra As String = "M_MatriculaSecundarioExtra"
  Public Shared MatriculaTransferida As String = "M_MatriculaTransferida"
  Public Shared MatriculaTransporte As String = "M_MatriculaTransporte"
  Public Shared OfertaCurricular As String = "M_OfertaCurricular"
  Public Shared OfertaModular As String = "M_OfertaModular"
  Public Shared OfertaModuloProfessor As String = "M_OfertaModuloProfessor"
  Public Shared OfertaProfessor As String = "M_OfertaProfessor"
  Public Shared OfertaTurno As String = "M_OfertaTurno"
  Public Shared OfertaTurnoModulo As String = "M_OfertaTurnoModulo"
  Public Shared ParametroAvaliacaoNotum As String = "M_ParametroAvaliacaoNota"
  Public Shared ParametroAvaliacaoNotaIntercalar As String = "M_ParametroAvaliacaoNotaIntercalar"
  ''' <summary>
  ''' PreMatriculasDisciplinas10ano and PreMatriculasDisciplinas12ano hold values with the digits
  ''' written into the string, as do the RenovacaoMatricula fields for 9ano, 10ano and 12ano below.
  ''' </summary>
  Public Shared PreMatriculasDisciplinas10ano As String = "M_PreMatriculasDisciplinas10ano"
  Public Shared PreMatriculasDisciplinas12ano As String = "M_PreMatriculasDisciplinas12ano"
  Public Shared ProfessorAulasApoio As String = "M_ProfessorAulasApoio"
  Public Shared RegistoDeEnsinoDomestico As String = "M_RegistoDeEnsinoDomestico"
  Public Shared RegistoDisciplinar_Unused As String = "M_RegistoDisciplinar_unused"
  ''' <summary>
  ''' Holds "M_RenovacaoMatricula", which starts each of the next three values,
  ''' "M_RenovacaoMatricula10ano", "M_RenovacaoMatricula12ano" and "M_RenovacaoMatricula9ano".
  ''' </summary>
  Public Shared RenovacaoMatricula As String = "M_RenovacaoMatricula"
  Public Shared RenovacaoMatricula10ano As String = "M_RenovacaoMatricula10ano"
  Public Shared RenovacaoMatricula12ano As String = "M_RenovacaoMatricula12ano"
  Public Shared RenovacaoMatricula9ano As String = "M_RenovacaoMatricula9ano"
  Public Shared ReuniaoEncarregadoEducacao As String = "M_ReuniaoEncarregadoEducacao"
  Public Shared ReuniaoEncarregadoEducacaoFicheiro As String = "M_ReuniaoEncarregadoEducacaoFicheiros"
  Public Shared ReuniaoEncarregadoEducacaoHistorico As String = "M_ReuniaoEncarregadoEducacaoHistorico"
  Public Shared ReuniaoEncarregadoEducacaoOrdemTrabalho As String = "M_ReuniaoEncarregadoEducacaoOrdemTrabalho"
  Public Shared SumarioFaltaApoio As String = "M_SumarioFaltaApoio"
  Public Shared SumarioOrientadorAluno As String = "M_SumarioOrientadorAluno"
  Public Shared Turma As String = "M_Turma"
  Public Shared TurmaAgrupadaParaMISI As String = "M_TurmaAgrupadaParaMISI"
  ''' <summary>
  ''' The last M_ field holds the lowercase "_unused" ending. The P_ group that follows starts with
  ''' CalendarioMomento on the unnumbered line after the heading.
  ''' </summary>
  Public Shared TurmaOfertaCEF_Unused As String = "M_TurmaOfertaCEF_unused"
  '# Tabelas ProfijPedagogicos
  Public Shared CalendarioMomento As String = "P_CalendarioMomento"
  ''' <summary>
  ''' Holds "P_CalendarioReunioes", and CalendarioReunioesOrdemTrabalho on the next line holds that
  ''' text followed by OrdemTrabalho.
  ''' </summary>
  Public Shared CalendarioReunio As String = "P_CalendarioReunioes"
  Public Shared CalendarioReunioesOrdemTrabalho As String = "P_CalendarioReunioesOrdemTrabalho"
  Public Shared DatasBloqueamentoPropostasAvaliacao As String = "P_DatasBloqueamentoPropostasAvaliacao"
  Public Shared DatasBloqueamentoPropostasAvaliacaoIntercalar As String = "P_DatasBloqueamentoPropostasAvaliacaoIntercalar"
  Public Shared GrupoAulasConjunta As String = "P_GrupoAulasConjuntas"
  Public Shared GrupoAulasConjuntasModulo As String = "P_GrupoAulasConjuntasModulos"
  Public Shared NovosLimitesParaSumario As String = "P_NovosLimitesParaSumarios"
  Public Shared PrevistasDada As String = "P_PrevistasDadas"
  Public Shared PrevistasDadasDisciplina As String = "P_PrevistasDadasDisciplina"
  Public Shared PrevistasDadasIntercalare As String = "P_PrevistasDadasIntercalares"
  Public Shared PrevistasDadasIntercalaresProfij As String = "P_PrevistasDadasIntercalaresProfij"
  Public Shared PrevistasDadasPrePriCiclo As String = "P_PrevistasDadasPrePriCiclo"
  Public Shared PrevistasDadasPrePriCicloIntercalare As String = "P_PrevistasDadasPrePriCicloIntercalares"
  Public Shared PrevistasDadasProfij As String = "P_PrevistasDadasProfij"
  Public Shared ProfessorActividadesNaoLectiva As String = "P_ProfessorActividadesNaoLectivas"
  Public Shared ProfessorAgenda As String = "P_ProfessorAgenda"
  Public Shared ProfessorAgendaModulo As String = "P_ProfessorAgendaModulo"
  Public Shared ProfessorAulasConjunta As String = "P_ProfessorAulasConjuntas"
  ''' <summary>
  ''' Holds "P_ProfessorCargaHoraria"; the field name ends in Horarium.
  ''' </summary>
  Public Shared ProfessorCargaHorarium As String = "P_ProfessorCargaHoraria"
  Public Shared ProfessorPresenteSumario As String = "P_ProfessorPresenteSumario"
  Public Shared ProfessorSintese As String = "P_ProfessorSinteses"
  Public Shared ProfessorSintesesAvaliacao As String = "P_ProfessorSintesesAvaliacao"
  Public Shared ProfessorSintesesAvaliacaoIntercalar As String = "P_ProfessorSintesesAvaliacaoIntercalar"
  Public Shared ProfessorSintesesAvaliacaoModulo As String = "P_ProfessorSintesesAvaliacaoModulo"
  Public Shared ProfessorSintesesDominiosAvaliacao As String = "P_ProfessorSintesesDominiosAvaliacao"
  Public Shared ProfessorSintesesDominiosAvaliacaoIntercalar As String = "P_ProfessorSintesesDominiosAvaliacaoIntercalar"
  ''' <summary>
  ''' This field and ProfessorSintesesDominiosAvaliacaoModulo hold values ending in Modulos, plural,
  ''' while ProfessorSintesesAvaliacaoModulo and ProfessorSumarioModulo hold values ending in the
  ''' singular Modulo.
  ''' </summary>
  Public Shared ProfessorSintesesDominiosAvaliacaoIntercalarModulo As String = "P_ProfessorSintesesDominiosAvaliacaoIntercalarModulos"
  Public Shared ProfessorSintesesDominiosAvaliacaoModulo As String = "P_ProfessorSintesesDominiosAvaliacaoModulos"
  Public Shared ProfessorSintesesExtra As String = "P_ProfessorSintesesExtra"
  Public Shared ProfessorSintesesModulo As String = "P_ProfessorSintesesModulos"
  ''' <summary>
  ''' Holds "P_ProfessorSintesesPreEscolar_BAK", with BAK in capitals, while the field name ends in
  ''' _Bak.
  ''' </summary>
  Public Shared ProfessorSintesesPreEscolar_Bak As String = "P_ProfessorSintesesPreEscolar_BAK"
  Public Shared ProfessorSumario As String = "P_ProfessorSumario"
  Public Shared ProfessorSumarioBloco As String = "P_ProfessorSumarioBlocos"
  Public Shared ProfessorSumarioModulo As String = "P_ProfessorSumarioModulo"
  Public Shared ProfessorSumarioPontualidade As String = "P_ProfessorSumarioPontualidade"
  Public Shared ProfessorTeste As String = "P_ProfessorTeste"
  ''' <summary>
  ''' Holds "P_ProfessorTesteNota". ParametroAvaliacaoNotum in the M_ group likewise holds a value
  ''' ending in Nota.
  ''' </summary>
  Public Shared ProfessorTesteNotum As String = "P_ProfessorTesteNota"
  Public Shared SumarioApagado As String = "P_SumarioApagado"
  Public Shared SumarioApagadoModulo As String = "P_SumarioApagadoModulos"
  Public Shared SumarioApoio As String = "P_SumarioApoio"
  Public Shared SumariosActividadesNaoLectiva As String = "P_SumariosActividadesNaoLectivas"
  Public Shared SumariosActividadesNaoLectivasFalta As String = "P_SumariosActividadesNaoLectivasFaltas"
  Public Shared SumariosActividadesNaoLectivasPresenca As String = "P_SumariosActividadesNaoLectivasPresencas"
  Public Shared SumariosAulasApoio As String = "P_SumariosAulasApoio"
  Public Shared SumariosNaoIntegrado As String = "P_SumariosNaoIntegrados"
  ''' <summary>
  ''' Holds "P_SumariosNaoIntegradosBlocos". Its near-namesake ProfessorSumarioBloco holds
  ''' "P_ProfessorSumarioBlocos", and both values end in Blocos.
  ''' </summary>
  Public Shared SumariosNaoIntegradosBloco As String = "P_SumariosNaoIntegradosBlocos"
  Public Shared TipoPontualidadeSumario As String = "P_TipoPontualidadeSumario"
  '# Tabelas ProfijVocacional
  Public Shared ContagemFaltaModuloVocacional_Unused As String = "V_ContagemFaltaModuloVocacional_unused"
  ''' <summary>
  ''' Second field of the V_ group, after ContagemFaltaModuloVocacional_Unused. Every value in this
  ''' group ends in Vocacional, or in Vocacional_unused for the _Unused fields.
  ''' </summary>
  Public Shared DistribuicaoModuloVocacional As String = "V_DistribuicaoModuloVocacional"
  Public Shared EstatutoAlunoMedidasVocacional As String = "V_EstatutoAlunoMedidasVocacional"
  Public Shared EstatutoAlunoMomentoRecuperadoVocacional As String = "V_EstatutoAlunoMomentoRecuperadoVocacional"
  Public Shared LinhaMatriculaModuloVocacional As String = "V_LinhaMatriculaModuloVocacional"
  Public Shared MatrizModuloVocacional As String = "V_MatrizModuloVocacional"
  ''' <summary>
  ''' Last V_ field, holding "V_ModuloVocacional_unused". The single field after the zCompactar
  ''' heading, Z_TipoIdentificacao, is the only one whose field name already includes its prefix, so
  ''' its name and value are identical.
  ''' </summary>
  Public Shared ModuloVocacional_Unused As String = "V_ModuloVocacional_unused"
  '# Tabelas zCompactar
  Public Shared Z_TipoIdentificacao As String = "Z_TipoIdentificacao"

End Structure
End Namespace
