Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' Read-only lookup of table definitions, one shared property per table. The class keeps no fields:
''' every read of a property calls DataService.GetSchema again with a table name and a provider
''' name. Any reuse of a loaded definition is left to SubSonic. Regions group the properties by
''' table-name prefix (A_, C_, CA_, D_, E_, M_, P_, V_, Z_), and each property returns a table whose
''' prefix matches its region.
''' </summary>
Public Class Schema

#Region "Bloco A"

    ''' <summary>
    ''' The property name is not the table name. The region prefix is dropped from the property and
    ''' carried only by the string below. Code that needs the real table name must read it from the
    ''' string, not rebuild it from the property name.
    ''' </summary>
    Public Shared ReadOnly Property AlunosProfessorDisciplinasSalaDeEstudo() As TableSchema.Table
        Get
            ' Every getter in this class repeats "SubSonicProviderEnsinoBasico" word for word, and
            ' it must name a provider registered in the application's SubSonic configuration. No
            ' getter reads a shared constant, so moving to another provider means editing every
            ' one of these strings.
            Return DataService.GetSchema("A_AlunosProfessorDisciplinasSalaDeEstudo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AlunosSalaDeEstudo reads "A_AlunosSalaDeEstudo", the property name with only "A_" added.
    ''' AlunosProfessorDisciplinasSalaDeEstudo above reads a longer name, so it is a separate table.
    ''' </summary>
    Public Shared ReadOnly Property AlunosSalaDeEstudo() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_AlunosSalaDeEstudo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Property names often drop a trailing plural of the table name: CategoriasDificuldade reads
    ''' "A_CategoriasDificuldades". GetSchema gets the string exactly as written, so renaming a
    ''' property leaves its table unchanged, and editing the string changes which table is read.
    ''' </summary>
    Public Shared ReadOnly Property CategoriasDificuldade() As TableSchema.Table
        Get
            ' CategoriasDificuldade and Dificuldade below both end in the singular "Dificuldade",
            ' while their strings end in "Dificuldades". They read "A_CategoriasDificuldades" and
            ' "A_Dificuldades", two different names.
            Return DataService.GetSchema("A_CategoriasDificuldades", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Dificuldade reads "A_Dificuldades" because the property drops the final "s". A search for
    ''' "Dificuldade" therefore also matches CategoriasDificuldade and DificuldadesRelatorio.
    ''' </summary>
    Public Shared ReadOnly Property Dificuldade() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_Dificuldades", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DificuldadesRelatorio keeps the plural "Dificuldades", which is not the last word of
    ''' "A_DificuldadesRelatorio".
    ''' </summary>
    Public Shared ReadOnly Property DificuldadesRelatorio() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_DificuldadesRelatorio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DisciplinasSalaDeEstudo reads "A_DisciplinasSalaDeEstudo". ProfessorDisciplinasSalaDeEstudo
    ''' and AlunosProfessorDisciplinasSalaDeEstudo contain this name but read separate tables.
    ''' </summary>
    Public Shared ReadOnly Property DisciplinasSalaDeEstudo() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_DisciplinasSalaDeEstudo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EpocasLectiva reads "A_EpocasLectivas". Only the last word loses its "s"; "Epocas" keeps it.
    ''' </summary>
    Public Shared ReadOnly Property EpocasLectiva() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_EpocasLectivas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' FichaApoio matches "A_FichaApoio" letter for letter after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property FichaApoio() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_FichaApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' HabilitacoesProfij reads "A_HabilitacoesProfij". Habilitacao in region M reads
    ''' "M_Habilitacao", a different name with a different prefix.
    ''' </summary>
    Public Shared ReadOnly Property HabilitacoesProfij() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_HabilitacoesProfij", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaHabilitacaoDisciplina and LinhaHabilitacaoModulo below differ only in their last word.
    ''' Each reads its own "A_LinhaHabilitacao" table.
    ''' </summary>
    Public Shared ReadOnly Property LinhaHabilitacaoDisciplina() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_LinhaHabilitacaoDisciplina", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaHabilitacaoModulo reads "A_LinhaHabilitacaoModulo". Only the last word tells it apart
    ''' from the Disciplina variant above.
    ''' </summary>
    Public Shared ReadOnly Property LinhaHabilitacaoModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_LinhaHabilitacaoModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhasApoio keeps its plural "Linhas" because the name ends in "Apoio", and reads
    ''' "A_LinhasApoio" as spelled.
    ''' </summary>
    Public Shared ReadOnly Property LinhasApoio() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_LinhasApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorDisciplinasSalaDeEstudo reads "A_ProfessorDisciplinasSalaDeEstudo". Put "Alunos" in
    ''' front and you get the name read by the first property in this region.
    ''' </summary>
    Public Shared ReadOnly Property ProfessorDisciplinasSalaDeEstudo() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_ProfessorDisciplinasSalaDeEstudo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PropostaDeApoio reads "A_PropostaDeApoio". The "De" in the middle is part of the table name
    ''' and must stay in the string.
    ''' </summary>
    Public Shared ReadOnly Property PropostaDeApoio() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_PropostaDeApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RelatoriosApoio and RelatoriosNEE in region E both start with "Relatorios" but differ in
    ''' prefix and ending, so they name different tables.
    ''' </summary>
    Public Shared ReadOnly Property RelatoriosApoio() As TableSchema.Table
        Get
            ' RelatoriosApoio reads "A_RelatoriosApoios", plural on both words, so the property
            ' name cannot be used to guess the string.
            Return DataService.GetSchema("A_RelatoriosApoios", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SalaDeEstudo reads "A_SalaDeEstudo". Several other region A names end in "SalaDeEstudo", so
    ''' match the full quoted string to tell this one apart.
    ''' </summary>
    Public Shared ReadOnly Property SalaDeEstudo() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_SalaDeEstudo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SumarioApoioIndividual and SumarioFaltaApoioIndividual below differ only by "Falta". Each
    ''' string must keep or leave out that word to go on reading its own table.
    ''' </summary>
    Public Shared ReadOnly Property SumarioApoioIndividual() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_SumarioApoioIndividual", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SumarioFaltaApoioIndividual reads "A_SumarioFaltaApoioIndividual". SumarioFaltaApoio in
    ''' region M reads "M_SumarioFaltaApoio", which has no "Individual" and another prefix.
    ''' </summary>
    Public Shared ReadOnly Property SumarioFaltaApoioIndividual() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_SumarioFaltaApoioIndividual", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SumariosFaltaSalaDeEstudo begins with the plural "Sumarios", while the Individual names
    ''' above begin with the singular "Sumario". The string keeps that plural.
    ''' </summary>
    Public Shared ReadOnly Property SumariosFaltaSalaDeEstudo() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_SumariosFaltaSalaDeEstudo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SumariosSalaDeEstudo reads "A_SumariosSalaDeEstudo". Add "Falta" after "Sumarios" and it
    ''' becomes the name read by the property above.
    ''' </summary>
    Public Shared ReadOnly Property SumariosSalaDeEstudo() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_SumariosSalaDeEstudo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TipoApoio reads "A_TipoApoio". TipoAvaliacaoSecundario, TipoDisciplinaSecundario and
    ''' TipoPontualidadeSumario read C_ and P_ names, and Z_TipoIdentificacao reads a Z_ name.
    ''' </summary>
    Public Shared ReadOnly Property TipoApoio() As TableSchema.Table
        Get
            Return DataService.GetSchema("A_TipoApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

#End Region

#Region "Bloco C"

    ''' <summary>
    ''' AreaParametroCurriculoDisciplina and ParametroCurriculoDisciplina below are separate tables,
    ''' as are the Modulo pair; the Area prefix is part of the table name.
    ''' </summary>
    Public Shared ReadOnly Property AreaParametroCurriculoDisciplina() As TableSchema.Table
        Get
            ' AreaParametroCurriculoDisciplina reads "C_AreaParametroCurriculoDisciplina": the
            ' property name with "C_" in front and no letters changed.
            Return DataService.GetSchema("C_AreaParametroCurriculoDisciplina", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AreaParametroCurriculoModulo is the Modulo counterpart of the property above. Its string
    ''' differs from that one only in the last word.
    ''' </summary>
    Public Shared ReadOnly Property AreaParametroCurriculoModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_AreaParametroCurriculoModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' BotoesImpressaoVisivei reads "C_BotoesImpressaoVisiveis"; search by the table string when
    ''' tracing uses of this table.
    ''' </summary>
    Public Shared ReadOnly Property BotoesImpressaoVisivei() As TableSchema.Table
        Get
            ' Only the final "s" is missing from the property name. "Botoes" keeps its plural
            ' because it is not the last word.
            Return DataService.GetSchema("C_BotoesImpressaoVisiveis", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Both the property and the string spell "Conficuracao". GetSchema gets this string as it
    ''' stands, so changing its spelling means looking up a different table name.
    ''' </summary>
    Public Shared ReadOnly Property ConficuracaoImpressaoDiploma() As TableSchema.Table
        Get
            ' ConficuracaoImpressaoDiploma and ConfiguracaoDiplomaProfij in region D both mention
            ' diplomas, but their strings are spelled differently: "Conficuracao" here,
            ' "Configuracao" there.
            Return DataService.GetSchema("C_ConficuracaoImpressaoDiploma", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracaoAlunoTurma_Unused ends in "_Unused", but its string ends in "_unused" with a
    ''' lower-case u. Copy the string, not the property name, when writing this table's name
    ''' elsewhere.
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoAlunoTurma_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_ConfiguracaoAlunoTurma_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracaoAvaliacaoTurma_Unused follows the property above: "_Unused" in the property,
    ''' "_unused" in the string.
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoAvaliacaoTurma_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_ConfiguracaoAvaliacaoTurma_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracaoGraficosSecundario reads "C_ConfiguracaoGraficosSecundario". "Graficos" stays
    ''' plural because the name ends in "Secundario".
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoGraficosSecundario() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_ConfiguracaoGraficosSecundario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracaoSMSTurma_Unused keeps the upper-case "SMS" in both the property and the string.
    ''' Only the suffix changes case, to "_unused".
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoSMSTurma_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_ConfiguracaoSMSTurma_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracaoSumarioTurma_Unused is the fourth C_Configuracao...Turma_unused name in this
    ''' region. Like the other three, its suffix is lower case in the string.
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoSumarioTurma_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_ConfiguracaoSumarioTurma_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' CorrespondenciaTipoDisciplinasSecundario reads "C_CorrespondenciaTipoDisciplinasSecundario".
    ''' CorrespondenciaValorAvaliacao in region CA shares the first word and reads a CA_ name.
    ''' </summary>
    Public Shared ReadOnly Property CorrespondenciaTipoDisciplinasSecundario() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_CorrespondenciaTipoDisciplinasSecundario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Curso reads "C_Curso". CursoContratoFormacao and OpcaoDisciplinasPorCurso also contain
    ''' "Curso" but read their own tables.
    ''' </summary>
    Public Shared ReadOnly Property Curso() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_Curso", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' CursoContratoFormacao reads "C_CursoContratoFormacao". ContratoAlunoEmpresa in region M
    ''' reads a different "Contrato" name with the M_ prefix.
    ''' </summary>
    Public Shared ReadOnly Property CursoContratoFormacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_CursoContratoFormacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Disciplina reads "C_Disciplina". A search for "Disciplina" finds many other property names,
    ''' so match the whole string "C_Disciplina" to find this table.
    ''' </summary>
    Public Shared ReadOnly Property Disciplina() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_Disciplina", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DisciplinaENE reads "C_DisciplinaENES". DisciplinasENEB in region D and
    ''' LigacaoExameDisciplinaENE in region M return other tables with close names.
    ''' </summary>
    Public Shared ReadOnly Property DisciplinaENE() As TableSchema.Table
        Get
            ' Here the extra letter is an upper-case "S" after "ENE". LigacaoExameDisciplinaENE in
            ' region M ends its string the same way, in "ENES".
            Return DataService.GetSchema("C_DisciplinaENES", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DisciplinasOfertaEscola and DisciplinasSecundarioOfertaEscola below differ by "Secundario"
    ''' in the middle. Each reads its own C_ table.
    ''' </summary>
    Public Shared ReadOnly Property DisciplinasOfertaEscola() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_DisciplinasOfertaEscola", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DisciplinasSecundarioOfertaEscola reads "C_DisciplinasSecundarioOfertaEscola". Without
    ''' "Secundario" the string would name the table of the property above.
    ''' </summary>
    Public Shared ReadOnly Property DisciplinasSecundarioOfertaEscola() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_DisciplinasSecundarioOfertaEscola", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DistribuicaoCurricular and DistribuicaoModular below share "Distribuicao".
    ''' DistribuicaoModuloVocacional in region V reads a V_ table.
    ''' </summary>
    Public Shared ReadOnly Property DistribuicaoCurricular() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_DistribuicaoCurricular", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DistribuicaoModular reads "C_DistribuicaoModular". The V_ name uses "Modulo" where this one
    ''' uses "Modular".
    ''' </summary>
    Public Shared ReadOnly Property DistribuicaoModular() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_DistribuicaoModular", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EquivalenciaNotasENE reads "C_EquivalenciaNotasENE", with no trailing "S", unlike
    ''' "C_DisciplinaENES" above. Each string keeps its own ending.
    ''' </summary>
    Public Shared ReadOnly Property EquivalenciaNotasENE() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_EquivalenciaNotasENE", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatrizCurricular, MatrizExame and MatrizModular below are three C_Matriz tables, each picked
    ''' by its last word.
    ''' </summary>
    Public Shared ReadOnly Property MatrizCurricular() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_MatrizCurricular", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatrizExame reads "C_MatrizExame". ExameSecundario and RegistoExame elsewhere read M_ and D_
    ''' names that also contain "Exame".
    ''' </summary>
    Public Shared ReadOnly Property MatrizExame() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_MatrizExame", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatrizModular reads "C_MatrizModular", while MatrizModuloVocacional in region V reads
    ''' "V_MatrizModuloVocacional".
    ''' </summary>
    Public Shared ReadOnly Property MatrizModular() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_MatrizModular", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MediaAnoComponenteProfij reads "C_MediaAnoComponenteProfij", spelled the same as the
    ''' property after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property MediaAnoComponenteProfij() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_MediaAnoComponenteProfij", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' NumeroInternoENE reads "C_NumeroInternoENE". Like EquivalenciaNotasENE, its string ends in
    ''' "ENE" with no "S".
    ''' </summary>
    Public Shared ReadOnly Property NumeroInternoENE() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_NumeroInternoENE", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' OpcaoDisciplinasPorCurso keeps "Disciplinas" plural because the name ends in "Curso". The
    ''' string is "C_OpcaoDisciplinasPorCurso".
    ''' </summary>
    Public Shared ReadOnly Property OpcaoDisciplinasPorCurso() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_OpcaoDisciplinasPorCurso", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ParametroAvaliacao reads "C_ParametroAvaliacao". ParametroAvaliacaoNotum and
    ''' ParametroAvaliacaoNotaIntercalar in region M read M_ names that begin with the same words.
    ''' </summary>
    Public Shared ReadOnly Property ParametroAvaliacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_ParametroAvaliacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ParametroCurriculoDisciplina reads "C_ParametroCurriculoDisciplina". With "Area" in front,
    ''' the string would name the table of AreaParametroCurriculoDisciplina instead.
    ''' </summary>
    Public Shared ReadOnly Property ParametroCurriculoDisciplina() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_ParametroCurriculoDisciplina", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ParametroCurriculoModulo pairs with AreaParametroCurriculoModulo the same way. Only the
    ''' leading "Area" separates the two names.
    ''' </summary>
    Public Shared ReadOnly Property ParametroCurriculoModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_ParametroCurriculoModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ParametroSecundario reads "C_ParametroSecundario", a name separate from ParametroAvaliacao
    ''' and from the ParametroCurriculo pairs.
    ''' </summary>
    Public Shared ReadOnly Property ParametroSecundario() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_ParametroSecundario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PermissaoUtilizador reads "C_PermissaoUtilizador". PermicoesActividadesDia in region CA is
    ''' spelled "Permicoes" and reads a CA_ table.
    ''' </summary>
    Public Shared ReadOnly Property PermissaoUtilizador() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_PermissaoUtilizador", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TipoAvaliacaoSecundario and TipoDisciplinaSecundario below share the "Tipo" start and the
    ''' "Secundario" end. The middle word picks the table.
    ''' </summary>
    Public Shared ReadOnly Property TipoAvaliacaoSecundario() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_TipoAvaliacaoSecundario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TipoDisciplinaSecundario reads "C_TipoDisciplinaSecundario".
    ''' CorrespondenciaTipoDisciplinasSecundario above uses the plural "Disciplinas" inside a longer
    ''' name.
    ''' </summary>
    Public Shared ReadOnly Property TipoDisciplinaSecundario() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_TipoDisciplinaSecundario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

#End Region

#Region "Bloco CA"
    ''' <summary>
    ''' AnosDescritore reads "CA_AnosDescritores". The property drops the final "s" of "Descritores"
    ''' and keeps the "s" of "Anos".
    ''' </summary>
    Public Shared ReadOnly Property AnosDescritore() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_AnosDescritores", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AtividadesMeta reads "CA_AtividadesMetas", spelled "Atividades". ActividadesNaoLectiva in
    ''' region D and the NaoLectivas names in region P use "Actividades".
    ''' </summary>
    Public Shared ReadOnly Property AtividadesMeta() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_AtividadesMetas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AvaliacaoMeta reads "CA_AvaliacaoMetas", while AvaliacaoMetum in region D reads
    ''' "D_AvaliacaoMeta". These are two different tables whose names differ only in prefix and
    ''' plural, so choose by prefix.
    ''' </summary>
    Public Shared ReadOnly Property AvaliacaoMeta() As TableSchema.Table
        Get
            ' AvaliacaoMatricula in region D also starts with "Avaliacao" and reads
            ' "D_AvaliacaoMatricula", another table.
            Return DataService.GetSchema("CA_AvaliacaoMetas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Avaliaco reads "CA_Avaliacoes"; search for this table by its string, not by the property
    ''' name.
    ''' </summary>
    Public Shared ReadOnly Property Avaliaco() As TableSchema.Table
        Get
            ' Dropping the final "s" of "Avaliacoes" would leave "Avaliacoe", but the property
            ' goes on to "Avaliaco". No simple rule turns this property name back into its table
            ' string.
            Return DataService.GetSchema("CA_Avaliacoes", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracaoTitulosPrograma reads "CA_ConfiguracaoTitulosProgramas". In the property only
    ''' the last word loses its "s".
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoTitulosPrograma() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_ConfiguracaoTitulosProgramas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracoesMeta reads "CA_ConfiguracoesMetas". Note the plural "Configuracoes" here
    ''' against the singular "Configuracao" in the region C and D names.
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracoesMeta() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_ConfiguracoesMetas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracoesObsMonitorizacao reads "CA_ConfiguracoesObsMonitorizacao" letter for letter
    ''' after the prefix, since its last word has no plural "s".
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracoesObsMonitorizacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_ConfiguracoesObsMonitorizacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracoesPlanificaco reads "CA_ConfiguracoesPlanificacoes". As with Avaliaco, the
    ''' property cuts the final "es" from "Planificacoes".
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracoesPlanificaco() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_ConfiguracoesPlanificacoes", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Table names ending in "Caderneta" show up as properties ending in "Cadernetum", here and for
    ''' the two SintesesGlobais properties and VersaoCadernetum.
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracoesSintesesCadernetum() As TableSchema.Table
        Get
            ' Of the four CA_Configuracoes names in this region, only this one ends in
            ' "Caderneta". The other Sinteses properties further down end in Final, Intercalares
            ' or Caderneta.
            Return DataService.GetSchema("CA_ConfiguracoesSintesesCaderneta", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Conteudo reads "CA_Conteudos". The plural "s" is the only letter the property drops.
    ''' </summary>
    Public Shared ReadOnly Property Conteudo() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_Conteudos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' CorrespondenciaValorAvaliacao reads "CA_CorrespondenciaValorAvaliacao". The C_ name read by
    ''' CorrespondenciaTipoDisciplinasSecundario is a different string.
    ''' </summary>
    Public Shared ReadOnly Property CorrespondenciaValorAvaliacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_CorrespondenciaValorAvaliacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Descritore reads "CA_Descritores". DescritorMetum in region D reads "D_DescritorMeta", a
    ''' separate table.
    ''' </summary>
    Public Shared ReadOnly Property Descritore() As TableSchema.Table
        Get
            ' AnosDescritore above and ObservacoesDescritoresMonitorizacao below also keep
            ' "Descritores" in their strings. Only the end of a name loses its plural in the
            ' property.
            Return DataService.GetSchema("CA_Descritores", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DescritorMetaDium reads "CA_DescritorMetaDia" and DescritorMetaMe reads
    ''' "CA_DescritorMetaMes". The endings of these property names do not match the endings of their
    ''' tables.
    ''' </summary>
    Public Shared ReadOnly Property DescritorMetaDium() As TableSchema.Table
        Get
            ' DescritorMetaDium and DescritorMetaMe sit beside DescritorMetaPeriodo and
            ' DescritorMetaTempoLetivo, whose property names match their strings after the prefix.
            Return DataService.GetSchema("CA_DescritorMetaDia", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Dropping the final "s" of "Mes" gives the property name "Me", so a search for
    ''' "DescritorMetaMes" finds only the string.
    ''' </summary>
    Public Shared ReadOnly Property DescritorMetaMe() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_DescritorMetaMes", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DescritorMetaPeriodo reads "CA_DescritorMetaPeriodo", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property DescritorMetaPeriodo() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_DescritorMetaPeriodo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DescritorMetaTempoLetivo spells "Letivo" without a "c", while TempoLectivo in region D and
    ''' DiasTemposLectivo here use "Lectivo". Each string must keep its own spelling.
    ''' </summary>
    Public Shared ReadOnly Property DescritorMetaTempoLetivo() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_DescritorMetaTempoLetivo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DescritorMetaTempoLetivoRecurso extends the name above with "Recurso". Recurso and
    ''' RecursosDiasTempo further down read their own CA_ tables.
    ''' </summary>
    Public Shared ReadOnly Property DescritorMetaTempoLetivoRecurso() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_DescritorMetaTempoLetivoRecurso", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DiasTemposLectivo reads "CA_DiasTemposLectivos". "Dias" and "Tempos" keep their plural, and
    ''' only "Lectivos" loses it.
    ''' </summary>
    Public Shared ReadOnly Property DiasTemposLectivo() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_DiasTemposLectivos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Dominio reads "CA_Dominios". DominioMetum in region D reads "D_DominioMeta", a separate
    ''' table.
    ''' </summary>
    Public Shared ReadOnly Property Dominio() As TableSchema.Table
        Get
            ' SintesesDominiosFinal and the ProfessorSintesesDominios properties in region P keep
            ' the plural "Dominios" inside longer names.
            Return DataService.GetSchema("CA_Dominios", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ItemsAvaliacao reads "CA_ItemsAvaliacao" and keeps the plural "Items", since the name ends
    ''' in "Avaliacao".
    ''' </summary>
    Public Shared ReadOnly Property ItemsAvaliacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_ItemsAvaliacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaFaltaDiarium ("CA_MatriculaFaltaDiaria") and MatriculaFaltum in region M
    ''' ("M_MatriculaFalta") are separate tables.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaFaltaDiarium() As TableSchema.Table
        Get
            ' The property ends in "Diarium" for a string ending in "Diaria".
            ' ProfessorSumarioDiario below ends in "Diario" in both places.
            Return DataService.GetSchema("CA_MatriculaFaltaDiaria", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Meta reads "CA_Metas". The other Meta tables in this region, and ObjectivoMetum,
    ''' DescritorMetum and DominioMetum in region D, each have their own table.
    ''' </summary>
    Public Shared ReadOnly Property Meta() As TableSchema.Table
        Get
            ' A text search for "CA_Meta" also matches "CA_Metas" and "CA_MetasPercentagens", so
            ' include the closing quote to find only this table.
            Return DataService.GetSchema("CA_Metas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MetasPercentagen reads "CA_MetasPercentagens". The property drops the final "s" of
    ''' "Percentagens" and keeps "Metas".
    ''' </summary>
    Public Shared ReadOnly Property MetasPercentagen() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_MetasPercentagens", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Monitorizacao reads "CA_Monitorizacao". Every other CA_Monitorizacao string in this region
    ''' adds a word after it.
    ''' </summary>
    Public Shared ReadOnly Property Monitorizacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_Monitorizacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MonitorizacaoCreche reads "CA_MonitorizacaoCreche". Add "Dia" and the string names the table
    ''' of MonitorizacaoCrecheDium.
    ''' </summary>
    Public Shared ReadOnly Property MonitorizacaoCreche() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_MonitorizacaoCreche", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MonitorizacaoCrecheDium reads "CA_MonitorizacaoCrecheDia", and MonitorizacaoDium below reads
    ''' "CA_MonitorizacaoDia".
    ''' </summary>
    Public Shared ReadOnly Property MonitorizacaoCrecheDium() As TableSchema.Table
        Get
            ' OfertaAlunoCreche and TransicoesCreche also read CA_ names that contain "Creche",
            ' each its own table.
            Return DataService.GetSchema("CA_MonitorizacaoCrecheDia", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MonitorizacaoDium turns the string's "Dia" into "Dium", as DescritorMetaDium above does.
    ''' </summary>
    Public Shared ReadOnly Property MonitorizacaoDium() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_MonitorizacaoDia", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' The property ends in "Meta" because the string ends in "Metas". Region D strings that end in
    ''' the singular "Meta" give properties ending in "Metum".
    ''' </summary>
    Public Shared ReadOnly Property MonitorizacaoMeta() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_MonitorizacaoMetas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ObservacoesDescritoresMonitorizacao reads "CA_ObservacoesDescritoresMonitorizacao" with both
    ''' plurals kept, since neither is the last word.
    ''' </summary>
    Public Shared ReadOnly Property ObservacoesDescritoresMonitorizacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_ObservacoesDescritoresMonitorizacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' OfertaAlunoCreche reads "CA_OfertaAlunoCreche". The Oferta properties in region M read M_
    ''' tables.
    ''' </summary>
    Public Shared ReadOnly Property OfertaAlunoCreche() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_OfertaAlunoCreche", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PermicoesActividadesDia reads "CA_PermicoesActividadesDias". The string keeps the table's
    ''' own spelling, and GetSchema gets it as it stands.
    ''' </summary>
    Public Shared ReadOnly Property PermicoesActividadesDia() As TableSchema.Table
        Get
            ' Here the property keeps the plural "Permicoes" and turns "Dias" into "Dia", the same
            ' trailing-"s" drop seen across this region.
            Return DataService.GetSchema("CA_PermicoesActividadesDias", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PlanificacaoAnual, PlanificacaoMensal and PlanificacaoSemanal below are three CA_ tables
    ''' whose names differ only in their last word.
    ''' </summary>
    Public Shared ReadOnly Property PlanificacaoAnual() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_PlanificacaoAnual", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PlanificacaoMensal reads "CA_PlanificacaoMensal". SumarioPlanificacao in region D reads a D_
    ''' table.
    ''' </summary>
    Public Shared ReadOnly Property PlanificacaoMensal() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_PlanificacaoMensal", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PlanificacaoSemanal reads "CA_PlanificacaoSemanal", the third Planificacao table in this
    ''' region.
    ''' </summary>
    Public Shared ReadOnly Property PlanificacaoSemanal() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_PlanificacaoSemanal", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PortfolioAluno reads "CA_PortfolioAluno", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property PortfolioAluno() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_PortfolioAluno", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorSumarioDiario reads "CA_ProfessorSumarioDiario". ProfessorSumario and its variants
    ''' in region P read P_ names, so the prefix separates them.
    ''' </summary>
    Public Shared ReadOnly Property ProfessorSumarioDiario() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_ProfessorSumarioDiario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Recurso reads "CA_Recursos". A search for the property name also finds
    ''' DescritorMetaTempoLetivoRecurso and RecursosDiasTempo.
    ''' </summary>
    Public Shared ReadOnly Property Recurso() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_Recursos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RecursosDiasTempo reads "CA_RecursosDiasTempos". Only "Tempos" loses its "s", so "Recursos"
    ''' and "Dias" stay plural in the property.
    ''' </summary>
    Public Shared ReadOnly Property RecursosDiasTempo() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_RecursosDiasTempos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RelacionamentosResultado reads "CA_RelacionamentosResultados". Only the last word of the
    ''' property is singular.
    ''' </summary>
    Public Shared ReadOnly Property RelacionamentosResultado() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_RelacionamentosResultados", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ResultadosData reads "CA_ResultadosDatas". "Resultados" keeps its plural because it comes
    ''' first.
    ''' </summary>
    Public Shared ReadOnly Property ResultadosData() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_ResultadosDatas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ResultadosEsperado reads "CA_ResultadosEsperados", with the same pattern as ResultadosData
    ''' above.
    ''' </summary>
    Public Shared ReadOnly Property ResultadosEsperado() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_ResultadosEsperados", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SintesesDisciplinaFinal reads "CA_SintesesDisciplinaFinal". The Intercalare property below
    ''' reads "CA_SintesesDisciplinaIntercalares".
    ''' </summary>
    Public Shared ReadOnly Property SintesesDisciplinaFinal() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_SintesesDisciplinaFinal", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SintesesDisciplinaIntercalare drops only the last "s" of "Intercalares", which the string
    ''' keeps.
    ''' </summary>
    Public Shared ReadOnly Property SintesesDisciplinaIntercalare() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_SintesesDisciplinaIntercalares", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SintesesDominiosFinal reads "CA_SintesesDominiosFinal". Unlike the Disciplina pair above, it
    ''' has no Intercalar counterpart in this region.
    ''' </summary>
    Public Shared ReadOnly Property SintesesDominiosFinal() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_SintesesDominiosFinal", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SintesesGlobaisFinalCadernetum reads "CA_SintesesGlobaisFinalCaderneta". The Intercalar
    ''' property below differs by that one middle word.
    ''' </summary>
    Public Shared ReadOnly Property SintesesGlobaisFinalCadernetum() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_SintesesGlobaisFinalCaderneta", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SintesesGlobaisIntercalarCadernetum uses the singular "Intercalar" in its string, while
    ''' SintesesDisciplinaIntercalare above comes from "Intercalares".
    ''' </summary>
    Public Shared ReadOnly Property SintesesGlobaisIntercalarCadernetum() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_SintesesGlobaisIntercalarCaderneta", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TransicoesCreche reads "CA_TransicoesCreche" and keeps "Transicoes" plural because it is not
    ''' the last word.
    ''' </summary>
    Public Shared ReadOnly Property TransicoesCreche() As TableSchema.Table
        Get
            Return DataService.GetSchema("CA_TransicoesCreche", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

#End Region

#Region "Bloco D"

    ''' <summary>
    ''' ActividadesNaoLectiva reads "D_ActividadesNaoLectivas". ProfessorActividadesNaoLectiva and
    ''' the SumariosActividadesNaoLectiva properties in region P return separate tables.
    ''' </summary>
    Public Shared ReadOnly Property ActividadesNaoLectiva() As TableSchema.Table
        Get
            ' The string ends in "NaoLectivas" with "Actividades" in front. "CA_AtividadesMetas"
            ' spells the same first word without the "c".
            Return DataService.GetSchema("D_ActividadesNaoLectivas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AutocarroEscolar and ParagemAutocarro below both contain "Autocarro" and read separate D_
    ''' tables.
    ''' </summary>
    Public Shared ReadOnly Property AutocarroEscolar() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_AutocarroEscolar", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AvaliacaoMatricula ("D_AvaliacaoMatricula") and AvaliacaoMatriculaTurma in region M
    ''' ("M_AvaliacaoMatriculaTurma") are separate tables.
    ''' </summary>
    Public Shared ReadOnly Property AvaliacaoMatricula() As TableSchema.Table
        Get
            ' AvaliacaoQualitativaNivelEnsino further down also starts with "D_Avaliacao" and
            ' reads another table.
            Return DataService.GetSchema("D_AvaliacaoMatricula", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AvaliacaoMetum reads "D_AvaliacaoMeta", not the "CA_AvaliacaoMetas" table that AvaliacaoMeta
    ''' returns.
    ''' </summary>
    Public Shared ReadOnly Property AvaliacaoMetum() As TableSchema.Table
        Get
            ' DescritorMetum, DominioMetum and ObjectivoMetum below follow the same change from
            ' "Meta" in the string to "Metum" in the property.
            Return DataService.GetSchema("D_AvaliacaoMeta", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AvaliacaoQualitativaNivelEnsino reads "D_AvaliacaoQualitativaNivelEnsino".
    ''' TabelaAvaliacaoQuantitativaQualitativa reads another D_ name that also contains
    ''' "Qualitativa".
    ''' </summary>
    Public Shared ReadOnly Property AvaliacaoQualitativaNivelEnsino() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_AvaliacaoQualitativaNivelEnsino", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Configuracao reads "D_Configuracao". A search for "Configuracao" also matches names in
    ''' region C and the Profij names below, so use the full string.
    ''' </summary>
    Public Shared ReadOnly Property Configuracao() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_Configuracao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracaoCertificadoProfijFolha1 and Folha2 below differ only in their last digit.
    ''' Changing that digit in a string switches which of the two tables it reads.
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoCertificadoProfijFolha1() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ConfiguracaoCertificadoProfijFolha1", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracaoCertificadoProfijFolha2 ends in "2", and the property above ends in "1".
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoCertificadoProfijFolha2() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ConfiguracaoCertificadoProfijFolha2", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfiguracaoDiplomaProfij reads "D_ConfiguracaoDiplomaProfij". VersaoProfij at the end of
    ''' this region reads a different D_ name ending in "Profij".
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoDiplomaProfij() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ConfiguracaoDiplomaProfij", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DescritorMetum reads "D_DescritorMeta". The property ending "Metum" stands for the table
    ''' ending "Meta".
    ''' </summary>
    Public Shared ReadOnly Property DescritorMetum() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_DescritorMeta", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DisciplinasENEB reads "D_DisciplinasENEB"; the property keeps both the plural and the
    ''' trailing "B".
    ''' </summary>
    Public Shared ReadOnly Property DisciplinasENEB() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_DisciplinasENEB", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DisciplinaTurmaMISI and DisciplinaTurmaMISIAluno below are two D_ tables. The second string
    ''' ends in "Alunos".
    ''' </summary>
    Public Shared ReadOnly Property DisciplinaTurmaMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_DisciplinaTurmaMISI", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DisciplinaTurmaMISIAluno drops the final "s" of "Alunos", which
    ''' "D_DisciplinaTurmaMISIAlunos" keeps.
    ''' </summary>
    Public Shared ReadOnly Property DisciplinaTurmaMISIAluno() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_DisciplinaTurmaMISIAlunos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DominioMetum reads "D_DominioMeta". Dominio in region CA reads "CA_Dominios".
    ''' </summary>
    Public Shared ReadOnly Property DominioMetum() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_DominioMeta", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Empresa reads "D_Empresas". MonitorEmpresa, ProtocoloEmpresa and ContratoAlunoEmpresa in
    ''' region M end in "Empresa" and read their own tables.
    ''' </summary>
    Public Shared ReadOnly Property Empresa() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_Empresas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EpocasMatriculaElectronica reads "D_EpocasMatriculaElectronica". EpocasLectiva in region A
    ''' reads an A_ name.
    ''' </summary>
    Public Shared ReadOnly Property EpocasMatriculaElectronica() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_EpocasMatriculaElectronica", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EscolaAutonomiaMISI opens the group of D_Escola...MISI names. The five of them differ in the
    ''' word between "Escola" and "MISI".
    ''' </summary>
    Public Shared ReadOnly Property EscolaAutonomiaMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_EscolaAutonomiaMISI", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EscolaCaracterizacaoMISI reads "D_EscolaCaracterizacaoMISI", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property EscolaCaracterizacaoMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_EscolaCaracterizacaoMISI", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EscolaContratoMISI reads "D_EscolaContratoMISI". The middle word "Contrato" alone separates
    ''' it from the other Escola...MISI names.
    ''' </summary>
    Public Shared ReadOnly Property EscolaContratoMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_EscolaContratoMISI", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EscolaEntidadeElementosMISI keeps the plural "Elementos" because "MISI" ends the name.
    ''' </summary>
    Public Shared ReadOnly Property EscolaEntidadeElementosMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_EscolaEntidadeElementosMISI", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EscolaParalelismoMISI reads "D_EscolaParalelismoMISI", the last of the five Escola...MISI
    ''' tables.
    ''' </summary>
    Public Shared ReadOnly Property EscolaParalelismoMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_EscolaParalelismoMISI", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ExportacaoIGEFE and ExportacaoIGEFELog below share their start. The second adds "Log" in
    ''' mixed case.
    ''' </summary>
    Public Shared ReadOnly Property ExportacaoIGEFE() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ExportacaoIGEFE", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ExportacaoIGEFELog ends in "Log", while ExportacaoMISILOG further down ends in "LOG". Keep
    ''' each case as written.
    ''' </summary>
    Public Shared ReadOnly Property ExportacaoIGEFELog() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ExportacaoIGEFELog", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ExportacaoMISI reads "D_ExportacaoMISI". Two more D_ExportacaoMISI names follow, one adding
    ''' "DadosPreEscolar" and one adding "LOG".
    ''' </summary>
    Public Shared ReadOnly Property ExportacaoMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ExportacaoMISI", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ExportacaoMISIDadosPreEscolar reads "D_ExportacaoMISIDadosPreEscolar", unchanged after the
    ''' prefix.
    ''' </summary>
    Public Shared ReadOnly Property ExportacaoMISIDadosPreEscolar() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ExportacaoMISIDadosPreEscolar", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ExportacaoMISILOG reads "D_ExportacaoMISILOG", with "LOG" in capitals in both the property
    ''' and the string.
    ''' </summary>
    Public Shared ReadOnly Property ExportacaoMISILOG() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ExportacaoMISILOG", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' InscricaoProvasEquivFreq and RegistoProvasEquivFreq further down share "ProvasEquivFreq" and
    ''' differ in their first word.
    ''' </summary>
    Public Shared ReadOnly Property InscricaoProvasEquivFreq() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_InscricaoProvasEquivFreq", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' InteracaoSIGELOG and InteracaoSIGELOGEscola below share a start. The second string ends in
    ''' "Escolas".
    ''' </summary>
    Public Shared ReadOnly Property InteracaoSIGELOG() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_InteracaoSIGELOG", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' InteracaoSIGELOGEscola drops the final "s" of "Escolas", which the string keeps.
    ''' </summary>
    Public Shared ReadOnly Property InteracaoSIGELOGEscola() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_InteracaoSIGELOGEscolas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LicencaWeb reads "D_LicencaWeb", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property LicencaWeb() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_LicencaWeb", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Log reads "D_Log" only. ExportacaoIGEFELog, ExportacaoMISILOG, InteracaoSIGELOG and
    ''' LogVersao return separate tables, and the case of "LOG" in those strings differs from table
    ''' to table.
    ''' </summary>
    Public Shared ReadOnly Property Log() As TableSchema.Table
        Get
            ' A plain text search for "D_Log" also finds "D_LogVersao", so include the closing
            ' quote to match only this string.
            Return DataService.GetSchema("D_Log", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LogVersao reads "D_LogVersao". Versao further down reads "D_Versao", a separate name.
    ''' </summary>
    Public Shared ReadOnly Property LogVersao() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_LogVersao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MonitorEmpresa reads "D_MonitorEmpresa", unchanged after the prefix. Empresa above reads the
    ''' plural "D_Empresas".
    ''' </summary>
    Public Shared ReadOnly Property MonitorEmpresa() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_MonitorEmpresa", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MotivoDisciplinar_Unused has "_Unused" in the property and "_unused" in the string.
    ''' PenaDisciplinar_Unused below follows the same case split.
    ''' </summary>
    Public Shared ReadOnly Property MotivoDisciplinar_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_MotivoDisciplinar_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MotivoNaoSujeitoAvaliacao reads "D_MotivoNaoSujeitoAvaliacao". It shares "Motivo" with the
    ''' property above but has no "_unused" suffix.
    ''' </summary>
    Public Shared ReadOnly Property MotivoNaoSujeitoAvaliacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_MotivoNaoSujeitoAvaliacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ObjectivoMetum reads "D_ObjectivoMeta", with the same "Meta" to "Metum" change as
    ''' DescritorMetum and DominioMetum.
    ''' </summary>
    Public Shared ReadOnly Property ObjectivoMetum() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ObjectivoMeta", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ParagemAutocarro reads "D_ParagemAutocarro". AutocarroEscolar above reads the other D_ name
    ''' containing "Autocarro".
    ''' </summary>
    Public Shared ReadOnly Property ParagemAutocarro() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ParagemAutocarro", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PenaDisciplinar_Unused reads "D_PenaDisciplinar_unused". The string has a lower-case "u", as
    ''' do the other _Unused strings in this region.
    ''' </summary>
    Public Shared ReadOnly Property PenaDisciplinar_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_PenaDisciplinar_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProtocoloEmpresa reads "D_ProtocoloEmpresa", which keeps the same singular "Protocolo" as
    ''' the property.
    ''' </summary>
    Public Shared ReadOnly Property ProtocoloEmpresa() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_ProtocoloEmpresa", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Protocolo reads "D_Protocolos" (plural). ProtocoloEmpresa above reads the singular
    ''' "D_ProtocoloEmpresa", a separate table.
    ''' </summary>
    Public Shared ReadOnly Property Protocolo() As TableSchema.Table
        Get
            ' Protocolo and ProtocoloEmpresa sit side by side, so a search for "Protocolo" in
            ' callers finds both. Tell them apart by what follows the name.
            Return DataService.GetSchema("D_Protocolos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RegistoExame reads "D_RegistoExames". ExameSecundario in region M returns a separate table.
    ''' </summary>
    Public Shared ReadOnly Property RegistoExame() As TableSchema.Table
        Get
            ' RegistoExames1Ciclo_Unused and RegistoExames2_3Ciclo_Copium below also start with
            ' "D_RegistoExames" and read other tables.
            Return DataService.GetSchema("D_RegistoExames", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RegistoExames1Ciclo_Unused reads "D_RegistoExames1Ciclo_unused". It keeps the plural
    ''' "Exames" that RegistoExame drops.
    ''' </summary>
    Public Shared ReadOnly Property RegistoExames1Ciclo_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_RegistoExames1Ciclo_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RegistoExames2_3Ciclo_Copium reads "D_RegistoExames2_3Ciclo_Copia". The property turns
    ''' "Copia" into "Copium", and the underscore in "2_3" is part of the table name.
    ''' </summary>
    Public Shared ReadOnly Property RegistoExames2_3Ciclo_Copium() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_RegistoExames2_3Ciclo_Copia", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RegistoProvasEquivFreq reads "D_RegistoProvasEquivFreq". InscricaoProvasEquivFreq above
    ''' reads the name that shares its ending.
    ''' </summary>
    Public Shared ReadOnly Property RegistoProvasEquivFreq() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_RegistoProvasEquivFreq", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RegulamentoCEFECT and RegulamentoPAF below differ only in the last word.
    ''' MatriculaAlunoCEFECT and MatriculaAlunoPAF in region M end in the same words.
    ''' </summary>
    Public Shared ReadOnly Property RegulamentoCEFECT() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_RegulamentoCEFECT", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RegulamentoPAF reads "D_RegulamentoPAF", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property RegulamentoPAF() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_RegulamentoPAF", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SumarioPlanificacao reads "D_SumarioPlanificacao". The Planificacao tables in region CA have
    ''' CA_ names.
    ''' </summary>
    Public Shared ReadOnly Property SumarioPlanificacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_SumarioPlanificacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TabelaAvaliacaoAlinea reads "D_TabelaAvaliacaoAlineas", dropping only the final "s".
    ''' </summary>
    Public Shared ReadOnly Property TabelaAvaliacaoAlinea() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_TabelaAvaliacaoAlineas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TabelaAvaliacaoQuantitativaQualitativa reads "D_TabelaAvaliacaoQuantitativaQualitativa". The
    ''' two Tabela names differ only after "TabelaAvaliacao".
    ''' </summary>
    Public Shared ReadOnly Property TabelaAvaliacaoQuantitativaQualitativa() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_TabelaAvaliacaoQuantitativaQualitativa", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TempoLectivo and TempoLectivoTurma below are two D_ tables spelled "Lectivo", unlike the
    ''' "Letivo" in the CA_DescritorMetaTempoLetivo strings.
    ''' </summary>
    Public Shared ReadOnly Property TempoLectivo() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_TempoLectivo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TempoLectivoTurma reads "D_TempoLectivoTurma", which adds "Turma" to the string of the
    ''' property above.
    ''' </summary>
    Public Shared ReadOnly Property TempoLectivoTurma() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_TempoLectivoTurma", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Versao, VersaoCadernetum and VersaoProfij each return their own table.
    ''' </summary>
    Public Shared ReadOnly Property Versao() As TableSchema.Table
        Get
            ' A text search for "D_Versao" also matches "D_VersaoCaderneta" and "D_VersaoProfij",
            ' since they begin the same way.
            Return DataService.GetSchema("D_Versao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' VersaoCadernetum reads "D_VersaoCaderneta", the only Caderneta table outside region CA.
    ''' </summary>
    Public Shared ReadOnly Property VersaoCadernetum() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_VersaoCaderneta", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' VersaoProfij reads "D_VersaoProfij", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property VersaoProfij() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_VersaoProfij", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

#End Region

#Region "Bloco E"

    ''' <summary>
    ''' FactoresNEE reads "E_FactoresNEE". All four region E names end in "NEE" and differ only in
    ''' the words before it.
    ''' </summary>
    Public Shared ReadOnly Property FactoresNEE() As TableSchema.Table
        Get
            Return DataService.GetSchema("E_FactoresNEE", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhasProcessoNEE reads "E_LinhasProcessoNEE", which adds "Linhas" to the name that
    ''' ProcessoNEE below reads.
    ''' </summary>
    Public Shared ReadOnly Property LinhasProcessoNEE() As TableSchema.Table
        Get
            Return DataService.GetSchema("E_LinhasProcessoNEE", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProcessoNEE reads "E_ProcessoNEE". A search for "ProcessoNEE" without the prefix also
    ''' matches LinhasProcessoNEE.
    ''' </summary>
    Public Shared ReadOnly Property ProcessoNEE() As TableSchema.Table
        Get
            Return DataService.GetSchema("E_ProcessoNEE", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RelatoriosNEE reads "E_RelatoriosNEE". RelatoriosApoio in region A reads
    ''' "A_RelatoriosApoios".
    ''' </summary>
    Public Shared ReadOnly Property RelatoriosNEE() As TableSchema.Table
        Get
            Return DataService.GetSchema("E_RelatoriosNEE", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

#End Region

#Region "Bloco M"

    ''' <summary>
    ''' AdicaoCurriculoAluno reads "M_AdicaoCurriculoAluno", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property AdicaoCurriculoAluno() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_AdicaoCurriculoAluno", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AlunoEmApoio reads "M_AlunoEmApoio". The "Em" in the middle is part of the name.
    ''' </summary>
    Public Shared ReadOnly Property AlunoEmApoio() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_AlunoEmApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AlunoFaltasNotasApagada reads "M_AlunoFaltasNotasApagadas". MatriculaFaltasApagada and
    ''' MatriculaNotasApagada further down read M_Matricula names.
    ''' </summary>
    Public Shared ReadOnly Property AlunoFaltasNotasApagada() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_AlunoFaltasNotasApagadas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AlunosBlocosReuniaoEncarregadoEducacao, BlocosReuniaoEncarregadoEducacao and
    ''' ConfirmacoesBlocosReuniaoEncarregadoEducacao share the same ending. What comes before
    ''' "Blocos" picks the table.
    ''' </summary>
    Public Shared ReadOnly Property AlunosBlocosReuniaoEncarregadoEducacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_AlunosBlocosReuniaoEncarregadoEducacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' AvaliacaoMatriculaTurma reads "M_AvaliacaoMatriculaTurma". "D_AvaliacaoMatricula" and
    ''' "M_MatriculaRegistoAvaliacao" combine the same words in other ways.
    ''' </summary>
    Public Shared ReadOnly Property AvaliacaoMatriculaTurma() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_AvaliacaoMatriculaTurma", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' BlocosReuniaoEncarregadoEducacao reads the shortest of the three Blocos names.
    ''' ReuniaoEncarregadoEducacao further down drops "Blocos" as well.
    ''' </summary>
    Public Shared ReadOnly Property BlocosReuniaoEncarregadoEducacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_BlocosReuniaoEncarregadoEducacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ConfirmacoesBlocosReuniaoEncarregadoEducacao keeps "Confirmacoes" plural, since the name
    ''' ends in "Educacao".
    ''' </summary>
    Public Shared ReadOnly Property ConfirmacoesBlocosReuniaoEncarregadoEducacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ConfirmacoesBlocosReuniaoEncarregadoEducacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ContratoAlunoEmpresa reads "M_ContratoAlunoEmpresa". "D_Empresas" is read by Empresa in
    ''' region D.
    ''' </summary>
    Public Shared ReadOnly Property ContratoAlunoEmpresa() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ContratoAlunoEmpresa", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EquipaPedagogicaActa reads "M_EquipaPedagogicaActas", while EquipaPedagogicaAtasFicheiro
    ''' below reads a string spelled "Atas". Each string must stay as written for its lookup to keep
    ''' naming the same table.
    ''' </summary>
    Public Shared ReadOnly Property EquipaPedagogicaActa() As TableSchema.Table
        Get
            ' The two Actas properties below extend this string with "OrdemTrabalhos" and
            ' "OutrosElementos". This property drops the final "s" of "Actas".
            Return DataService.GetSchema("M_EquipaPedagogicaActas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EquipaPedagogicaActasOrdemTrabalho reads a string ending in "OrdemTrabalhos". The
    ''' ReuniaoEncarregadoEducacao and CalendarioReunioes OrdemTrabalho strings end in the singular
    ''' "OrdemTrabalho".
    ''' </summary>
    Public Shared ReadOnly Property EquipaPedagogicaActasOrdemTrabalho() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_EquipaPedagogicaActasOrdemTrabalhos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EquipaPedagogicaActasOutrosElemento reads "M_EquipaPedagogicaActasOutrosElementos". The
    ''' property cuts only the last "s".
    ''' </summary>
    Public Shared ReadOnly Property EquipaPedagogicaActasOutrosElemento() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_EquipaPedagogicaActasOutrosElementos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EquipaPedagogicaAtasFicheiro reads "M_EquipaPedagogicaAtasFicheiro", so a search for "Actas"
    ''' misses this one.
    ''' </summary>
    Public Shared ReadOnly Property EquipaPedagogicaAtasFicheiro() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_EquipaPedagogicaAtasFicheiro", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EquipaPedagogicaSintese reads "M_EquipaPedagogicaSinteses". The Intercalare property below
    ''' reads "M_EquipaPedagogicaSintesesIntercalares".
    ''' </summary>
    Public Shared ReadOnly Property EquipaPedagogicaSintese() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_EquipaPedagogicaSinteses", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EquipaPedagogicaSintesesIntercalare keeps "Sinteses" and drops the final "s" of
    ''' "Intercalares".
    ''' </summary>
    Public Shared ReadOnly Property EquipaPedagogicaSintesesIntercalare() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_EquipaPedagogicaSintesesIntercalares", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EstatutoAlunoMedidasCorrectiva reads "M_EstatutoAlunoMedidasCorrectivas". The Modulo variant
    ''' below keeps "Correctivas" plural.
    ''' </summary>
    Public Shared ReadOnly Property EstatutoAlunoMedidasCorrectiva() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_EstatutoAlunoMedidasCorrectivas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EstatutoAlunoMedidasCorrectivasModulo reads "M_EstatutoAlunoMedidasCorrectivasModulo".
    ''' EstatutoAlunoMedidasVocacional in region V reads a V_ name.
    ''' </summary>
    Public Shared ReadOnly Property EstatutoAlunoMedidasCorrectivasModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_EstatutoAlunoMedidasCorrectivasModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EstatutoAlunoProvasRecuperacao and its Modulo variant below form a pair like the Medidas
    ''' pair above, differing only by "Modulo".
    ''' </summary>
    Public Shared ReadOnly Property EstatutoAlunoProvasRecuperacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_EstatutoAlunoProvasRecuperacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EstatutoAlunoProvasRecuperacaoModulo reads "M_EstatutoAlunoProvasRecuperacaoModulo",
    ''' unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property EstatutoAlunoProvasRecuperacaoModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_EstatutoAlunoProvasRecuperacaoModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ExameSecundario reads "M_ExameSecundario". LigacaoExameDisciplinaENE below also contains
    ''' "Exame" and reads another M_ name.
    ''' </summary>
    Public Shared ReadOnly Property ExameSecundario() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ExameSecundario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' FicheiroRegistoDisciplinar_Unused reads "M_FicheiroRegistoDisciplinar_unused".
    ''' RegistoDisciplinar_Unused further down reads the same name without "Ficheiro".
    ''' </summary>
    Public Shared ReadOnly Property FicheiroRegistoDisciplinar_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_FicheiroRegistoDisciplinar_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Habilitacao reads "M_Habilitacao". The Habilitacao names in region A read A_ strings.
    ''' </summary>
    Public Shared ReadOnly Property Habilitacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_Habilitacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LigacaoExameDisciplinaENE reads "M_LigacaoExameDisciplinaENES". The property drops the final
    ''' "S", as DisciplinaENE does for "C_DisciplinaENES".
    ''' </summary>
    Public Shared ReadOnly Property LigacaoExameDisciplinaENE() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LigacaoExameDisciplinaENES", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaCompCurricular reads "M_LinhaCompCurricular", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property LinhaCompCurricular() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LinhaCompCurricular", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaMatricula reads "M_LinhaMatricula". Each LinhaMatricula property below adds words and
    ''' reads its own table.
    ''' </summary>
    Public Shared ReadOnly Property LinhaMatricula() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LinhaMatricula", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaMatriculaApagadaEA reads "M_LinhaMatriculaApagadaEA" and keeps the capitals "EA".
    ''' </summary>
    Public Shared ReadOnly Property LinhaMatriculaApagadaEA() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LinhaMatriculaApagadaEA", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaMatriculaModulo reads "M_LinhaMatriculaModulo". "M_LinhaMatriculaNotasModulo" and
    ''' "V_LinhaMatriculaModuloVocacional" are different names.
    ''' </summary>
    Public Shared ReadOnly Property LinhaMatriculaModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LinhaMatriculaModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaMatriculaNota reads "M_LinhaMatriculaNotas", but the Intercalare, Modulo and Secundario
    ''' variants keep "Notas" in the property name.
    ''' </summary>
    Public Shared ReadOnly Property LinhaMatriculaNota() As TableSchema.Table
        Get
            ' A search for "M_LinhaMatriculaNotas" also finds the three longer strings below,
            ' which begin the same way.
            Return DataService.GetSchema("M_LinhaMatriculaNotas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaMatriculaNotasIntercalare drops only the final "s" of "Intercalares".
    ''' </summary>
    Public Shared ReadOnly Property LinhaMatriculaNotasIntercalare() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LinhaMatriculaNotasIntercalares", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaMatriculaNotasModulo reads "M_LinhaMatriculaNotasModulo", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property LinhaMatriculaNotasModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LinhaMatriculaNotasModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaMatriculaNotasSecundario reads "M_LinhaMatriculaNotasSecundario", the last of the
    ''' LinhaMatriculaNotas group.
    ''' </summary>
    Public Shared ReadOnly Property LinhaMatriculaNotasSecundario() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LinhaMatriculaNotasSecundario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Manual_Unused reads "M_Manual_Unused" with an upper-case "U", unlike the "_unused" ending of
    ''' every other such string here. Copy the suffix exactly.
    ''' </summary>
    Public Shared ReadOnly Property Manual_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_Manual_Unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Matricula reads "M_Matricula" only. Each M_Matricula* table in this region has its own
    ''' property.
    ''' </summary>
    Public Shared ReadOnly Property Matricula() As TableSchema.Table
        Get
            ' MatriculaFaltaDiarium in region CA also starts with "Matricula" but reads a CA_
            ' name.
            Return DataService.GetSchema("M_Matricula", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaAlunoAssiduidadeCEFECT reads "M_MatriculaAlunoAssiduidadeCEFECT". Remove
    ''' "Assiduidade" and you get the string of MatriculaAlunoCEFECT below.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaAlunoAssiduidadeCEFECT() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaAlunoAssiduidadeCEFECT", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaAlunoCEFECT reads "M_MatriculaAlunoCEFECT", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaAlunoCEFECT() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaAlunoCEFECT", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaAlunoPAF and the two PAFJuri names below share a start. Each longer string names
    ''' its own table.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaAlunoPAF() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaAlunoPAF", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaAlunoPAFJuri reads "M_MatriculaAlunoPAFJuri". The property below adds "Acta".
    ''' </summary>
    Public Shared ReadOnly Property MatriculaAlunoPAFJuri() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaAlunoPAFJuri", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaAlunoPAFJuriActum reads "M_MatriculaAlunoPAFJuriActa". "Acta" in the string becomes
    ''' "Actum" in the property, the same change as "Meta" to "Metum".
    ''' </summary>
    Public Shared ReadOnly Property MatriculaAlunoPAFJuriActum() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaAlunoPAFJuriActa", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaAlunosRepetente reads "M_MatriculaAlunosRepetentes". It uses "Alunos" where the
    ''' other MatriculaAluno names use "Aluno".
    ''' </summary>
    Public Shared ReadOnly Property MatriculaAlunosRepetente() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaAlunosRepetentes", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaComportamentoAluno_Unused and its Modulo variant below both end in "_unused" in the
    ''' string.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaComportamentoAluno_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaComportamentoAluno_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaComportamentoAlunoModulo_Unused reads "M_MatriculaComportamentoAlunoModulo_unused",
    ''' with "Modulo" before the suffix.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaComportamentoAlunoModulo_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaComportamentoAlunoModulo_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaDecLei357 reads "M_MatriculaDecLei357". The digits are part of the name, and the
    ''' Disciplina variant below extends it.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaDecLei357() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaDecLei357", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaDecLei357Disciplina reads "M_MatriculaDecLei357Disciplina", unchanged after the
    ''' prefix.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaDecLei357Disciplina() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaDecLei357Disciplina", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaFaltum reads "M_MatriculaFalta". MatriculaFaltaAulasApoio, MatriculaFaltaModulo and
    ''' MatriculaFaltasApagada are separate tables.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaFaltum() As TableSchema.Table
        Get
            ' The property turns the string's "Falta" into "Faltum". The three longer names keep
            ' "Falta" or "Faltas" in the property.
            Return DataService.GetSchema("M_MatriculaFalta", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaFaltaAulasApoio reads "M_MatriculaFaltaAulasApoio". ProfessorAulasApoio and
    ''' SumariosAulasApoio read other names ending in "AulasApoio".
    ''' </summary>
    Public Shared ReadOnly Property MatriculaFaltaAulasApoio() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaFaltaAulasApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaFaltaModulo reads "M_MatriculaFaltaModulo", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaFaltaModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaFaltaModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaFaltasApagada reads "M_MatriculaFaltasApagadas", with the plural "Faltas" unlike
    ''' the other MatriculaFalta names.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaFaltasApagada() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaFaltasApagadas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaNotasApagada reads "M_MatriculaNotasApagadas". The property drops only the final
    ''' "s".
    ''' </summary>
    Public Shared ReadOnly Property MatriculaNotasApagada() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaNotasApagadas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaRefeico reads "M_MatriculaRefeicoes"; search by the string, not the property name.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaRefeico() As TableSchema.Table
        Get
            ' As with Avaliaco, the property cuts the "es" from "Refeicoes", so
            ' "MatriculaRefeicoe" appears in neither place.
            Return DataService.GetSchema("M_MatriculaRefeicoes", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaRegistoAvaliacao and the Modulo variant below differ only by "Modulo".
    ''' </summary>
    Public Shared ReadOnly Property MatriculaRegistoAvaliacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaRegistoAvaliacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaRegistoAvaliacaoModulo reads "M_MatriculaRegistoAvaliacaoModulo", unchanged after
    ''' the prefix.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaRegistoAvaliacaoModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaRegistoAvaliacaoModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaSecundarioExtra reads "M_MatriculaSecundarioExtra". ProfessorSintesesExtra in
    ''' region P also ends in "Extra" and reads a P_ name.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaSecundarioExtra() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaSecundarioExtra", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaTransferida reads "M_MatriculaTransferida". Here the final "a" stays in the
    ''' property, unlike in MatriculaFaltum.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaTransferida() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaTransferida", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatriculaTransporte reads "M_MatriculaTransporte", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property MatriculaTransporte() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_MatriculaTransporte", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' OfertaCurricular and OfertaModular below end like MatrizCurricular and MatrizModular in
    ''' region C, but read M_ tables.
    ''' </summary>
    Public Shared ReadOnly Property OfertaCurricular() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_OfertaCurricular", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' OfertaModular reads "M_OfertaModular". OfertaModuloProfessor and OfertaTurnoModulo use
    ''' "Modulo", not "Modular".
    ''' </summary>
    Public Shared ReadOnly Property OfertaModular() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_OfertaModular", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' OfertaModuloProfessor reads "M_OfertaModuloProfessor". Remove "Modulo" and you get the
    ''' OfertaProfessor string below.
    ''' </summary>
    Public Shared ReadOnly Property OfertaModuloProfessor() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_OfertaModuloProfessor", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' OfertaProfessor reads "M_OfertaProfessor", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property OfertaProfessor() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_OfertaProfessor", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' OfertaTurno and OfertaTurnoModulo below form another pair split by "Modulo".
    ''' </summary>
    Public Shared ReadOnly Property OfertaTurno() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_OfertaTurno", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' OfertaTurnoModulo reads "M_OfertaTurnoModulo", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property OfertaTurnoModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_OfertaTurnoModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ParametroAvaliacaoNotum reads "M_ParametroAvaliacaoNota". The Intercalar property below
    ''' keeps "Nota" in its name.
    ''' </summary>
    Public Shared ReadOnly Property ParametroAvaliacaoNotum() As TableSchema.Table
        Get
            ' ParametroAvaliacao in region C reads "C_ParametroAvaliacao". The added "Nota" and
            ' the M_ prefix separate this table from that one.
            Return DataService.GetSchema("M_ParametroAvaliacaoNota", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ParametroAvaliacaoNotaIntercalar reads "M_ParametroAvaliacaoNotaIntercalar", unchanged after
    ''' the prefix.
    ''' </summary>
    Public Shared ReadOnly Property ParametroAvaliacaoNotaIntercalar() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ParametroAvaliacaoNotaIntercalar", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' The 10ano and 12ano tables are separate, and so are the 9ano, 10ano and 12ano
    ''' RenovacaoMatricula tables further down. A year's data lives only in its own table.
    ''' </summary>
    Public Shared ReadOnly Property PreMatriculasDisciplinas10ano() As TableSchema.Table
        Get
            ' The year sits at the end of the string as digits followed by a lower-case "ano", as
            ' in "10ano". The property copies it unchanged.
            Return DataService.GetSchema("M_PreMatriculasDisciplinas10ano", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property PreMatriculasDisciplinas12ano() As TableSchema.Table
        Get
            ' PreMatriculasDisciplinas12ano reads "M_PreMatriculasDisciplinas12ano". This class
            ' has no 11ano string for this group.
            Return DataService.GetSchema("M_PreMatriculasDisciplinas12ano", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorAulasApoio reads "M_ProfessorAulasApoio", an M_ name, although most Professor
    ''' properties in this class are in region P.
    ''' </summary>
    Public Shared ReadOnly Property ProfessorAulasApoio() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ProfessorAulasApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RegistoDeEnsinoDomestico reads "M_RegistoDeEnsinoDomestico". The "De" is part of the name.
    ''' </summary>
    Public Shared ReadOnly Property RegistoDeEnsinoDomestico() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_RegistoDeEnsinoDomestico", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RegistoDisciplinar_Unused has "_Unused" in the property and "_unused" in the string, as with
    ''' FicheiroRegistoDisciplinar_Unused above.
    ''' </summary>
    Public Shared ReadOnly Property RegistoDisciplinar_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_RegistoDisciplinar_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RenovacaoMatricula reads "M_RenovacaoMatricula", the string with no year. The three year
    ''' variants follow it.
    ''' </summary>
    Public Shared ReadOnly Property RenovacaoMatricula() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_RenovacaoMatricula", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RenovacaoMatricula10ano reads "M_RenovacaoMatricula10ano". The year digits pick the table.
    ''' </summary>
    Public Shared ReadOnly Property RenovacaoMatricula10ano() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_RenovacaoMatricula10ano", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' RenovacaoMatricula12ano reads "M_RenovacaoMatricula12ano", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property RenovacaoMatricula12ano() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_RenovacaoMatricula12ano", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' The single digit has no leading zero, so the string is "M_RenovacaoMatricula9ano", not one
    ''' with "09ano".
    ''' </summary>
    Public Shared ReadOnly Property RenovacaoMatricula9ano() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_RenovacaoMatricula9ano", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ReuniaoEncarregadoEducacao reads "M_ReuniaoEncarregadoEducacao". Each of the three
    ''' properties below adds one word to it.
    ''' </summary>
    Public Shared ReadOnly Property ReuniaoEncarregadoEducacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ReuniaoEncarregadoEducacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ReuniaoEncarregadoEducacaoFicheiro reads a string ending in "Ficheiros".
    ''' EquipaPedagogicaAtasFicheiro ends in the singular "Ficheiro" in its string.
    ''' </summary>
    Public Shared ReadOnly Property ReuniaoEncarregadoEducacaoFicheiro() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ReuniaoEncarregadoEducacaoFicheiros", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ReuniaoEncarregadoEducacaoHistorico reads "M_ReuniaoEncarregadoEducacaoHistorico", unchanged
    ''' after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property ReuniaoEncarregadoEducacaoHistorico() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ReuniaoEncarregadoEducacaoHistorico", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ReuniaoEncarregadoEducacaoOrdemTrabalho reads a string ending in the singular
    ''' "OrdemTrabalho", unlike "M_EquipaPedagogicaActasOrdemTrabalhos".
    ''' </summary>
    Public Shared ReadOnly Property ReuniaoEncarregadoEducacaoOrdemTrabalho() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ReuniaoEncarregadoEducacaoOrdemTrabalho", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SumarioFaltaApoio reads "M_SumarioFaltaApoio". SumarioFaltaApoioIndividual in region A adds
    ''' "Individual" and uses the A_ prefix.
    ''' </summary>
    Public Shared ReadOnly Property SumarioFaltaApoio() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_SumarioFaltaApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' SumarioOrientadorAluno reads "M_SumarioOrientadorAluno", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property SumarioOrientadorAluno() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_SumarioOrientadorAluno", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' Turma reads "M_Turma". Many other strings contain "Turma", so match the whole string to find
    ''' this table.
    ''' </summary>
    Public Shared ReadOnly Property Turma() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_Turma", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TurmaAgrupadaParaMISI reads "M_TurmaAgrupadaParaMISI". The other MISI names in this class
    ''' are in region D and read D_ strings.
    ''' </summary>
    Public Shared ReadOnly Property TurmaAgrupadaParaMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_TurmaAgrupadaParaMISI", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' TurmaOfertaCEF_Unused reads "M_TurmaOfertaCEF_unused". "CEF" here is followed by the suffix,
    ''' not by the "ECT" of the CEFECT names.
    ''' </summary>
    Public Shared ReadOnly Property TurmaOfertaCEF_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_TurmaOfertaCEF_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

#End Region

#Region "Bloco P"

    ''' <summary>
    ''' CalendarioMomento reads "P_CalendarioMomento", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property CalendarioMomento() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_CalendarioMomento", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' CalendarioReunio reads "P_CalendarioReunioes", but CalendarioReunioesOrdemTrabalho below
    ''' keeps the full word in its name.
    ''' </summary>
    Public Shared ReadOnly Property CalendarioReunio() As TableSchema.Table
        Get
            ' Cutting "es" from "Reunioes" gives "Reunio", the same cut that produces Avaliaco and
            ' MatriculaRefeico.
            Return DataService.GetSchema("P_CalendarioReunioes", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' CalendarioReunioesOrdemTrabalho reads "P_CalendarioReunioesOrdemTrabalho", unchanged after
    ''' the prefix.
    ''' </summary>
    Public Shared ReadOnly Property CalendarioReunioesOrdemTrabalho() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_CalendarioReunioesOrdemTrabalho", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DatasBloqueamentoPropostasAvaliacao and the Intercalar variant below differ only by that
    ''' last word.
    ''' </summary>
    Public Shared ReadOnly Property DatasBloqueamentoPropostasAvaliacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_DatasBloqueamentoPropostasAvaliacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DatasBloqueamentoPropostasAvaliacaoIntercalar reads
    ''' "P_DatasBloqueamentoPropostasAvaliacaoIntercalar", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property DatasBloqueamentoPropostasAvaliacaoIntercalar() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_DatasBloqueamentoPropostasAvaliacaoIntercalar", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' GrupoAulasConjunta reads "P_GrupoAulasConjuntas". The Modulo variant below reads
    ''' "P_GrupoAulasConjuntasModulos".
    ''' </summary>
    Public Shared ReadOnly Property GrupoAulasConjunta() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_GrupoAulasConjuntas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' GrupoAulasConjuntasModulo keeps "Conjuntas" and drops the final "s" of "Modulos".
    ''' </summary>
    Public Shared ReadOnly Property GrupoAulasConjuntasModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_GrupoAulasConjuntasModulos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' NovosLimitesParaSumario reads "P_NovosLimitesParaSumarios", with "Novos" and "Limites" kept
    ''' plural.
    ''' </summary>
    Public Shared ReadOnly Property NovosLimitesParaSumario() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_NovosLimitesParaSumarios", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PrevistasDada reads "P_PrevistasDadas". All the other PrevistasDadas* properties keep
    ''' "Dadas" in the property name.
    ''' </summary>
    Public Shared ReadOnly Property PrevistasDada() As TableSchema.Table
        Get
            ' The six PrevistasDadas properties below read six different P_ names, each picked by
            ' the words after "Dadas".
            Return DataService.GetSchema("P_PrevistasDadas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PrevistasDadasDisciplina reads "P_PrevistasDadasDisciplina", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property PrevistasDadasDisciplina() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_PrevistasDadasDisciplina", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PrevistasDadasIntercalare reads "P_PrevistasDadasIntercalares". When "Profij" follows, as in
    ''' the next property, "Intercalares" stays plural in the property name.
    ''' </summary>
    Public Shared ReadOnly Property PrevistasDadasIntercalare() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_PrevistasDadasIntercalares", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PrevistasDadasIntercalaresProfij reads a string with the same letters as the property after
    ''' "P_".
    ''' </summary>
    Public Shared ReadOnly Property PrevistasDadasIntercalaresProfij() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_PrevistasDadasIntercalaresProfij", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PrevistasDadasPrePriCiclo reads "P_PrevistasDadasPrePriCiclo". The Intercalare variant below
    ''' adds "Intercalares".
    ''' </summary>
    Public Shared ReadOnly Property PrevistasDadasPrePriCiclo() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_PrevistasDadasPrePriCiclo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PrevistasDadasPrePriCicloIntercalare drops only the final "s" of
    ''' "P_PrevistasDadasPrePriCicloIntercalares".
    ''' </summary>
    Public Shared ReadOnly Property PrevistasDadasPrePriCicloIntercalare() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_PrevistasDadasPrePriCicloIntercalares", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' PrevistasDadasProfij reads "P_PrevistasDadasProfij". Names ending in "Profij" in other
    ''' regions read other tables.
    ''' </summary>
    Public Shared ReadOnly Property PrevistasDadasProfij() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_PrevistasDadasProfij", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorActividadesNaoLectiva reads "P_ProfessorActividadesNaoLectivas".
    ''' "D_ActividadesNaoLectivas" is read by ActividadesNaoLectiva in region D.
    ''' </summary>
    Public Shared ReadOnly Property ProfessorActividadesNaoLectiva() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_ProfessorActividadesNaoLectivas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorAgenda and ProfessorAgendaModulo below differ only by "Modulo".
    ''' </summary>
    Public Shared ReadOnly Property ProfessorAgenda() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_ProfessorAgenda", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorAgendaModulo reads "P_ProfessorAgendaModulo", unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property ProfessorAgendaModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_ProfessorAgendaModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorAulasConjunta reads "P_ProfessorAulasConjuntas", while GrupoAulasConjunta reads
    ''' "P_GrupoAulasConjuntas".
    ''' </summary>
    Public Shared ReadOnly Property ProfessorAulasConjunta() As TableSchema.Table
        Get
            Return DataService.GetSchema("P_ProfessorAulasConjuntas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorCargaHorarium reads "P_ProfessorCargaHoraria".
    ''' </summary>
    Public Shared ReadOnly Property ProfessorCargaHorarium() As TableSchema.Table
        Get
            ' "Horaria" becomes "Horarium", as "Diaria" becomes "Diarium" and "Falta" becomes
            ' "Faltum". Not every name ending in "a" changes, though: Turma and Disciplina keep
            ' theirs.
            Return DataService.GetSchema("P_ProfessorCargaHoraria", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorPresenteSumario() As TableSchema.Table
        Get
            ' ProfessorPresenteSumario reads "P_ProfessorPresenteSumario", unchanged after the
            ' prefix.
            Return DataService.GetSchema("P_ProfessorPresenteSumario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintese() As TableSchema.Table
        Get
            ' ProfessorSintese reads "P_ProfessorSinteses". Every longer ProfessorSinteses
            ' property keeps "Sinteses" in its name.
            Return DataService.GetSchema("P_ProfessorSinteses", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintesesAvaliacao() As TableSchema.Table
        Get
            ' ProfessorSintesesAvaliacao reads "P_ProfessorSintesesAvaliacao". The Intercalar and
            ' Modulo properties below each add one word.
            Return DataService.GetSchema("P_ProfessorSintesesAvaliacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintesesAvaliacaoIntercalar() As TableSchema.Table
        Get
            ' ProfessorSintesesAvaliacaoIntercalar reads "P_ProfessorSintesesAvaliacaoIntercalar",
            ' unchanged after the prefix.
            Return DataService.GetSchema("P_ProfessorSintesesAvaliacaoIntercalar", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintesesAvaliacaoModulo() As TableSchema.Table
        Get
            ' ProfessorSintesesAvaliacaoModulo ends in the singular "Modulo" in its string, while
            ' ProfessorSintesesModulo further down reads "P_ProfessorSintesesModulos".
            Return DataService.GetSchema("P_ProfessorSintesesAvaliacaoModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintesesDominiosAvaliacao() As TableSchema.Table
        Get
            ' ProfessorSintesesDominiosAvaliacao reads "P_ProfessorSintesesDominiosAvaliacao". The
            ' three Dominios properties below extend it with "Intercalar", "Modulos" or both.
            Return DataService.GetSchema("P_ProfessorSintesesDominiosAvaliacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintesesDominiosAvaliacaoIntercalar() As TableSchema.Table
        Get
            ' ProfessorSintesesDominiosAvaliacaoIntercalar reads
            ' "P_ProfessorSintesesDominiosAvaliacaoIntercalar", unchanged after the prefix.
            Return DataService.GetSchema("P_ProfessorSintesesDominiosAvaliacaoIntercalar", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' This property and ProfessorSintesesDominiosAvaliacaoModulo below end in "Modulo", while
    ''' their table strings end in "Modulos".
    ''' </summary>
    Public Shared ReadOnly Property ProfessorSintesesDominiosAvaliacaoIntercalarModulo() As TableSchema.Table
        Get
            ' Compare ProfessorSintesesAvaliacaoModulo above, whose string ends in the singular
            ' "Modulo". The Dominios strings use the plural.
            Return DataService.GetSchema("P_ProfessorSintesesDominiosAvaliacaoIntercalarModulos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintesesDominiosAvaliacaoModulo() As TableSchema.Table
        Get
            ' ProfessorSintesesDominiosAvaliacaoModulo reads the name above without "Intercalar",
            ' still ending in "Modulos".
            Return DataService.GetSchema("P_ProfessorSintesesDominiosAvaliacaoModulos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintesesExtra() As TableSchema.Table
        Get
            ' ProfessorSintesesExtra reads "P_ProfessorSintesesExtra", unchanged after the prefix.
            Return DataService.GetSchema("P_ProfessorSintesesExtra", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintesesModulo() As TableSchema.Table
        Get
            ' ProfessorSintesesModulo reads "P_ProfessorSintesesModulos", dropping the final "s".
            Return DataService.GetSchema("P_ProfessorSintesesModulos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSintesesPreEscolar_Bak() As TableSchema.Table
        Get
            ' ProfessorSintesesPreEscolar_Bak reads "P_ProfessorSintesesPreEscolar_BAK". The
            ' suffix is "_Bak" in the property and "_BAK" in the string.
            Return DataService.GetSchema("P_ProfessorSintesesPreEscolar_BAK", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSumario() As TableSchema.Table
        Get
            ' ProfessorSumario reads "P_ProfessorSumario". ProfessorSumarioDiario in region CA
            ' reads a CA_ name.
            Return DataService.GetSchema("P_ProfessorSumario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorSumarioBloco reads "P_ProfessorSumarioBlocos". SumariosNaoIntegradosBloco reads
    ''' "P_SumariosNaoIntegradosBlocos".
    ''' </summary>
    Public Shared ReadOnly Property ProfessorSumarioBloco() As TableSchema.Table
        Get
            ' ProfessorSumarioModulo and ProfessorSumarioPontualidade below keep their last word
            ' unchanged. Of the three, only this string has an extra "s".
            Return DataService.GetSchema("P_ProfessorSumarioBlocos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSumarioModulo() As TableSchema.Table
        Get
            ' ProfessorSumarioModulo reads "P_ProfessorSumarioModulo", unchanged after the prefix.
            Return DataService.GetSchema("P_ProfessorSumarioModulo", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSumarioPontualidade() As TableSchema.Table
        Get
            ' ProfessorSumarioPontualidade reads "P_ProfessorSumarioPontualidade".
            ' TipoPontualidadeSumario at the end of this region reads a name with these two words
            ' in reverse order.
            Return DataService.GetSchema("P_ProfessorSumarioPontualidade", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorTeste() As TableSchema.Table
        Get
            ' ProfessorTeste reads "P_ProfessorTeste". The Notum property below reads the same
            ' name with "Nota" added.
            Return DataService.GetSchema("P_ProfessorTeste", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ProfessorTesteNotum reads "P_ProfessorTesteNota", the grade rows that belong alongside
    ''' ProfessorTeste's table.
    ''' </summary>
    Public Shared ReadOnly Property ProfessorTesteNotum() As TableSchema.Table
        Get
            ' The change from "Nota" to "Notum" matches ParametroAvaliacaoNotum in region M.
            Return DataService.GetSchema("P_ProfessorTesteNota", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property SumarioApagado() As TableSchema.Table
        Get
            ' SumarioApagado reads "P_SumarioApagado". The Modulo variant below reads
            ' "P_SumarioApagadoModulos".
            Return DataService.GetSchema("P_SumarioApagado", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property SumarioApagadoModulo() As TableSchema.Table
        Get
            ' SumarioApagadoModulo drops the final "s" of "Modulos".
            Return DataService.GetSchema("P_SumarioApagadoModulos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property SumarioApoio() As TableSchema.Table
        Get
            ' SumarioApoio reads "P_SumarioApoio". SumarioFaltaApoio in region M and
            ' SumarioApoioIndividual in region A read other names.
            Return DataService.GetSchema("P_SumarioApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property SumariosActividadesNaoLectiva() As TableSchema.Table
        Get
            ' SumariosActividadesNaoLectiva reads "P_SumariosActividadesNaoLectivas". The Falta
            ' and Presenca properties below keep "NaoLectivas" plural.
            Return DataService.GetSchema("P_SumariosActividadesNaoLectivas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property SumariosActividadesNaoLectivasFalta() As TableSchema.Table
        Get
            ' SumariosActividadesNaoLectivasFalta reads a string ending in "Faltas". The property
            ' drops only that last "s".
            Return DataService.GetSchema("P_SumariosActividadesNaoLectivasFaltas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property SumariosActividadesNaoLectivasPresenca() As TableSchema.Table
        Get
            ' SumariosActividadesNaoLectivasPresenca reads a string ending in "Presencas". The
            ' property drops only that last "s".
            Return DataService.GetSchema("P_SumariosActividadesNaoLectivasPresencas", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property SumariosAulasApoio() As TableSchema.Table
        Get
            ' SumariosAulasApoio reads "P_SumariosAulasApoio", unchanged after the prefix.
            Return DataService.GetSchema("P_SumariosAulasApoio", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property SumariosNaoIntegrado() As TableSchema.Table
        Get
            ' SumariosNaoIntegrado reads "P_SumariosNaoIntegrados". The Bloco property below reads
            ' "P_SumariosNaoIntegradosBlocos".
            Return DataService.GetSchema("P_SumariosNaoIntegrados", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property SumariosNaoIntegradosBloco() As TableSchema.Table
        Get
            ' SumariosNaoIntegradosBloco keeps "Integrados" and drops the final "s" of "Blocos".
            Return DataService.GetSchema("P_SumariosNaoIntegradosBlocos", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    Public Shared ReadOnly Property TipoPontualidadeSumario() As TableSchema.Table
        Get
            ' TipoPontualidadeSumario reads "P_TipoPontualidadeSumario", unchanged after the
            ' prefix.
            Return DataService.GetSchema("P_TipoPontualidadeSumario", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

#End Region

#Region "Bloco V"

    ''' <summary>
    ''' ContagemFaltaModuloVocacional_Unused has "_Unused" in the property and "_unused" in the
    ''' string. ModuloVocacional_Unused below does the same.
    ''' </summary>
    Public Shared ReadOnly Property ContagemFaltaModuloVocacional_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("V_ContagemFaltaModuloVocacional_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' DistribuicaoModuloVocacional reads "V_DistribuicaoModuloVocacional". Every string in region
    ''' V contains "Vocacional".
    ''' </summary>
    Public Shared ReadOnly Property DistribuicaoModuloVocacional() As TableSchema.Table
        Get
            Return DataService.GetSchema("V_DistribuicaoModuloVocacional", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EstatutoAlunoMedidasVocacional reads "V_EstatutoAlunoMedidasVocacional".
    ''' "M_EstatutoAlunoMedidasCorrectivas" is the region M name with the same start.
    ''' </summary>
    Public Shared ReadOnly Property EstatutoAlunoMedidasVocacional() As TableSchema.Table
        Get
            Return DataService.GetSchema("V_EstatutoAlunoMedidasVocacional", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' EstatutoAlunoMomentoRecuperadoVocacional reads "V_EstatutoAlunoMomentoRecuperadoVocacional",
    ''' unchanged after the prefix.
    ''' </summary>
    Public Shared ReadOnly Property EstatutoAlunoMomentoRecuperadoVocacional() As TableSchema.Table
        Get
            Return DataService.GetSchema("V_EstatutoAlunoMomentoRecuperadoVocacional", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' LinhaMatriculaModuloVocacional reads the V_ name. Without "Vocacional" it would be
    ''' "LinhaMatriculaModulo", whose table has the M_ prefix.
    ''' </summary>
    Public Shared ReadOnly Property LinhaMatriculaModuloVocacional() As TableSchema.Table
        Get
            Return DataService.GetSchema("V_LinhaMatriculaModuloVocacional", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' MatrizModuloVocacional reads "V_MatrizModuloVocacional", while MatrizModular in region C
    ''' reads "C_MatrizModular".
    ''' </summary>
    Public Shared ReadOnly Property MatrizModuloVocacional() As TableSchema.Table
        Get
            Return DataService.GetSchema("V_MatrizModuloVocacional", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

    ''' <summary>
    ''' ModuloVocacional_Unused reads "V_ModuloVocacional_unused". Again, the lower-case suffix
    ''' differs from the property.
    ''' </summary>
    Public Shared ReadOnly Property ModuloVocacional_Unused() As TableSchema.Table
        Get
            Return DataService.GetSchema("V_ModuloVocacional_unused", "SubSonicProviderEnsinoBasico")
        End Get
    End Property

#End Region

#Region "Bloco Z"
    ''' <summary>
    ''' Only this property keeps the table prefix in its name, so callers write
    ''' Schema.Z_TipoIdentificacao and not Schema.TipoIdentificacao.
    ''' </summary>
    Public Shared ReadOnly Property Z_TipoIdentificacao() As TableSchema.Table
        Get
            ' Because the prefix is in the property name too, the string matches the property name
            ' letter for letter here.
            Return DataService.GetSchema("Z_TipoIdentificacao", "SubSonicProviderEnsinoBasico")
        End Get
    End Property
#End Region

End Class

End Namespace
