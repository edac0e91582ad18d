' Maps table names in the database reached through the provider named SubSonicProviderImagens to
' SubSonic table schemas, and wraps query building for that same provider. Schema has one shared
' read-only property per table. Each get calls DataService.GetSchema with a fixed table-name
' literal and that provider name, so the lookup happens on every access rather than being held in
' a field here. DB resolves the provider once into a shared field and exposes a repository built
' on it. Every query helper in DB delegates to DB.Repository and returns the builder the
' repository produces. The caller then completes and runs that builder.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports SubSonic.DataService


Namespace LorroTix.DALIMAGENS
	''' <summary>
	''' Table Structure for the DB class.
	''' </summary>
	Public Class Schema

        ''' <summary>
        ''' Only the string literal passed to GetSchema reaches the schema lookup, never the
        ''' property name. Renaming a property is safe for the lookup, but editing a literal changes
        ''' which table is resolved. Here the two happen to be identical.
        ''' </summary>
        Public Shared ReadOnly Property _BDAnonimizada() As TableSchema.Table
            Get
                Return DataService.GetSchema("_BDAnonimizada", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property _NomeBdFicheiro() As TableSchema.Table
            Get
                ' The property drops the trailing s of the table name _NomeBdFicheiros. Many
                ' properties below follow the same pattern, so read the literal, not the property
                ' name, to know which table is meant.
                Return DataService.GetSchema("_NomeBdFicheiros", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property AnexoComunicacaoSupervisorExterna() As TableSchema.Table
            Get
                Return DataService.GetSchema("AnexoComunicacaoSupervisorExterna", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property AnexosFichaApoio() As TableSchema.Table
            Get
                ' This is the table whose schema backs the AnexosFichaApoio records held by
                ' AnexosFichaApoioCollection.
                Return DataService.GetSchema("AnexosFichaApoio", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property AnexosNotificacoesProfessore() As TableSchema.Table
            Get
                ' The table AnexosNotificacoesProfessores is exposed as
                ' AnexosNotificacoesProfessore, with only the final letter trimmed.
                Return DataService.GetSchema("AnexosNotificacoesProfessores", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ArmazenamentoDadosAnalogoAno() As TableSchema.Table
            Get
                Return DataService.GetSchema("ArmazenamentoDadosAnalogoAno", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ArmazenamentoDadosAnalogoDisciplina() As TableSchema.Table
            Get
                Return DataService.GetSchema("ArmazenamentoDadosAnalogoDisciplina", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ArmazenamentoDadosAvaliacoesGrafico() As TableSchema.Table
            Get
                ' The literal keeps the plural ArmazenamentoDadosAvaliacoesGraficos, while the
                ' property ends in Grafico. The two neighbouring Analogo properties above keep
                ' their names unchanged.
                Return DataService.GetSchema("ArmazenamentoDadosAvaliacoesGraficos", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup() As TableSchema.Table
            Get
                Return DataService.GetSchema("ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ArmazenamentoDadosPorAnalogoEscolaAgrup() As TableSchema.Table
            Get
                Return DataService.GetSchema("ArmazenamentoDadosPorAnalogoEscolaAgrup", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property BlocosEpocaRecuperacaoProfissional() As TableSchema.Table
            Get
                Return DataService.GetSchema("BlocosEpocaRecuperacaoProfissional", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Com_Anexo() As TableSchema.Table
            Get
                ' The literal is uppercase COM_Anexo while the property is Com_Anexo. Only the
                ' literal is passed to GetSchema, so keep its casing as written when editing.
                Return DataService.GetSchema("COM_Anexo", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ControloAcesso() As TableSchema.Table
            Get
                ' The table ControloAcessos is exposed in singular form, while the three
                ' ControloAcessos tables that follow keep the plural in their property names.
                Return DataService.GetSchema("ControloAcessos", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ControloAcessosContabilidade() As TableSchema.Table
            Get
                Return DataService.GetSchema("ControloAcessosContabilidade", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ControloAcessosPessoal() As TableSchema.Table
            Get
                Return DataService.GetSchema("ControloAcessosPessoal", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ControloAcessosGallerex() As TableSchema.Table
            Get
                Return DataService.GetSchema("ControloAcessosGallerex", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DiplomaCertificadoQRCode() As TableSchema.Table
            Get
                Return DataService.GetSchema("DiplomaCertificadoQRCode", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocsAccaoFormacaoGestRecP() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocsAccaoFormacaoGestRecP", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosAluno() As TableSchema.Table
            Get
                ' The table DocumentosAlunos maps to DocumentosAluno. DocumentosEstatutoAluno, by
                ' contrast, has no trailing s to trim.
                Return DataService.GetSchema("DocumentosAlunos", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosEstatutoAluno() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosEstatutoAluno", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosPessoal() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosPessoal", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosPessoalAccaoFormacao() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosPessoalAccaoFormacao", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosPessoalRH() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosPessoalRH", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosProjectoFSE() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosProjectoFSE", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosGallerexCandidatura() As TableSchema.Table
            Get
                ' The Gallerex document tables mix plural literals such as
                ' DocumentosGallerexCandidaturas with singular property names.
                ' DocumentosGallerexRelacaoNecessidade has identical names on both sides.
                Return DataService.GetSchema("DocumentosGallerexCandidaturas", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosGallerexEncargo() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosGallerexEncargos", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosGallerexRelacaoNecessidade() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosGallerexRelacaoNecessidade", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosGallerexSinistro() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosGallerexSinistros", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosSumarioEFA() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosSumarioEFA", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosSumario() As TableSchema.Table
            Get
                ' Only the final s of DocumentosSumarios is dropped. The tables starting
                ' DocumentosSumarios that follow keep Sumarios inside their property names.
                Return DataService.GetSchema("DocumentosSumarios", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosSumariosDiario() As TableSchema.Table
            Get
                ' The table DocumentosSumariosDiarios is exposed as DocumentosSumariosDiario.
                Return DataService.GetSchema("DocumentosSumariosDiarios", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosSumariosModulo() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosSumariosModulo", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosSumariosProfissional() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosSumariosProfissional", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosSumariosRecorrente() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosSumariosRecorrente", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DocumentosTurma() As TableSchema.Table
            Get
                Return DataService.GetSchema("DocumentosTurma", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DossierFCT_AlunoProfissional() As TableSchema.Table
            Get
                Return DataService.GetSchema("DossierFCT_AlunoProfissional", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property DossierPAP_AlunoProfissional() As TableSchema.Table
            Get
                Return DataService.GetSchema("DossierPAP_AlunoProfissional", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property EmailEnviadoAnexoContabilidade() As TableSchema.Table
            Get
                Return DataService.GetSchema("EmailEnviadoAnexoContabilidade", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property EmailEnviadoAnexoPorEmail() As TableSchema.Table
            Get
                Return DataService.GetSchema("EmailEnviadoAnexoPorEmail", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property EmailEnviadoAnexo() As TableSchema.Table
            Get
                ' The table EmailEnviadoAnexos maps to EmailEnviadoAnexo. The Contabilidade and
                ' PorEmail variants above have identical names on both sides.
                Return DataService.GetSchema("EmailEnviadoAnexos", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property EmailEnviadoAnexosComun() As TableSchema.Table
            Get
                Return DataService.GetSchema("EmailEnviadoAnexosComuns", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property EvolucaoAlunoConsultum() As TableSchema.Table
            Get
                ' The property ends in Consultum while the table literal is EvolucaoAlunoConsulta.
                ' Search code by the property name but schemas by the literal.
                Return DataService.GetSchema("EvolucaoAlunoConsulta", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property FicheiroAtasDCProfissional() As TableSchema.Table
            Get
                Return DataService.GetSchema("FicheiroAtasDCProfissional", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property FicheiroAtasDTProfissional() As TableSchema.Table
            Get
                Return DataService.GetSchema("FicheiroAtasDTProfissional", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Ficheiro() As TableSchema.Table
            Get
                ' The table Ficheiros is exposed as Ficheiro. FicheirosENES below likewise loses
                ' only its last letter and becomes FicheirosENE.
                Return DataService.GetSchema("Ficheiros", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property FicheirosENE() As TableSchema.Table
            Get
                Return DataService.GetSchema("FicheirosENES", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property FicheirosEquipaPedagogicaActa() As TableSchema.Table
            Get
                ' The table FicheirosEquipaPedagogicaActas maps to FicheirosEquipaPedagogicaActa.
                Return DataService.GetSchema("FicheirosEquipaPedagogicaActas", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property FicheirosPortfolioAluno() As TableSchema.Table
            Get
                Return DataService.GetSchema("FicheirosPortfolioAluno", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property File() As TableSchema.Table
            Get
                ' File and FileRelation use the same name for the property and the table.
                Return DataService.GetSchema("File", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property FileRelation() As TableSchema.Table
            Get
                Return DataService.GetSchema("FileRelation", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Imagem() As TableSchema.Table
            Get
                Return DataService.GetSchema("Imagem", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ImagemPessoalGestRecP() As TableSchema.Table
            Get
                Return DataService.GetSchema("ImagemPessoalGestRecP", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Imagens_Pessoal() As TableSchema.Table
            Get
                Return DataService.GetSchema("Imagens_Pessoal", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property InovarContab_DocContrato() As TableSchema.Table
            Get
                ' The five InovarContab tables from here on are all plural in the literal and
                ' singular in the property, for example InovarContab_DocFornecedores becoming
                ' InovarContab_DocFornecedore.
                Return DataService.GetSchema("InovarContab_DocContratos", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property InovarContab_DocEncargo() As TableSchema.Table
            Get
                Return DataService.GetSchema("InovarContab_DocEncargos", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property InovarContab_DocFornecedore() As TableSchema.Table
            Get
                Return DataService.GetSchema("InovarContab_DocFornecedores", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property InovarContab_DocRelNecessidade() As TableSchema.Table
            Get
                Return DataService.GetSchema("InovarContab_DocRelNecessidades", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property InovarContab_FicheirosAta() As TableSchema.Table
            Get
                Return DataService.GetSchema("InovarContab_FicheirosAtas", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property JustificacaoFaltas_Pessoal() As TableSchema.Table
            Get
                Return DataService.GetSchema("JustificacaoFaltas_Pessoal", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Log() As TableSchema.Table
            Get
                ' The table name Log is passed exactly as written. The Log tables that follow
                ' differ only where a plural is trimmed.
                Return DataService.GetSchema("Log", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogAvaliacoesSecundario() As TableSchema.Table
            Get
                Return DataService.GetSchema("LogAvaliacoesSecundario", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogExportaco() As TableSchema.Table
            Get
                ' The table LogExportacoes is exposed as LogExportaco, dropping the last two
                ' letters.
                Return DataService.GetSchema("LogExportacoes", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogHorario() As TableSchema.Table
            Get
                Return DataService.GetSchema("LogHorario", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogotiposRelatoriosContabilidade() As TableSchema.Table
            Get
                Return DataService.GetSchema("LogotiposRelatoriosContabilidade", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogotiposRelatoriosEnsinoBasico() As TableSchema.Table
            Get
                Return DataService.GetSchema("LogotiposRelatoriosEnsinoBasico", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogotiposRelatoriosPessoal() As TableSchema.Table
            Get
                Return DataService.GetSchema("LogotiposRelatoriosPessoal", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogotiposRelatoriosProfissional() As TableSchema.Table
            Get
                Return DataService.GetSchema("LogotiposRelatoriosProfissional", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogotiposRelatoriosRecorrente() As TableSchema.Table
            Get
                Return DataService.GetSchema("LogotiposRelatoriosRecorrente", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogotiposRelatoriosGallerex() As TableSchema.Table
            Get
                ' The LogotiposRelatorios properties from Contabilidade through Gallerex all match
                ' their table literals exactly.
                Return DataService.GetSchema("LogotiposRelatoriosGallerex", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property LogRenovacaoMatricula() As TableSchema.Table
            Get
                Return DataService.GetSchema("LogRenovacaoMatricula", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property ModelPersister() As TableSchema.Table
            Get
                Return DataService.GetSchema("ModelPersister", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Number() As TableSchema.Table
            Get
                ' The table Numbers maps to Number.
                Return DataService.GetSchema("Numbers", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property PedidosConsultum() As TableSchema.Table
            Get
                ' As with EvolucaoAlunoConsultum, the property name ends in Consultum while the
                ' table literal is PedidosConsulta.
                Return DataService.GetSchema("PedidosConsulta", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Pessoal_AtualizacaoDado() As TableSchema.Table
            Get
                Return DataService.GetSchema("Pessoal_AtualizacaoDados", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Pessoal_AtualizacaoDadosFormacao() As TableSchema.Table
            Get
                ' The table literal Pessoal_AtualizacaoDadosFormacaoes is kept verbatim, while the
                ' property drops its trailing es.
                Return DataService.GetSchema("Pessoal_AtualizacaoDadosFormacaoes", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Pessoal_AvaliacaoDesempAulasOB() As TableSchema.Table
            Get
                ' The table Pessoal_AvaliacaoDesempAulasOBS is exposed as
                ' Pessoal_AvaliacaoDesempAulasOB.
                Return DataService.GetSchema("Pessoal_AvaliacaoDesempAulasOBS", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Pessoal_AvaliacaoDesempenho() As TableSchema.Table
            Get
                Return DataService.GetSchema("Pessoal_AvaliacaoDesempenho", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Pessoal_DocHabilitacao() As TableSchema.Table
            Get
                Return DataService.GetSchema("Pessoal_DocHabilitacao", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property RegistoSincronizacao() As TableSchema.Table
            Get
                Return DataService.GetSchema("RegistoSincronizacao", "SubSonicProviderImagens")
            End Get
        End Property

        Public Shared ReadOnly Property Versao() As TableSchema.Table
            Get
                ' Versao is the last table listed, and its property name matches its literal like
                ' most remaining entries.
                Return DataService.GetSchema("Versao", "SubSonicProviderImagens")
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Helper Database class.
    ''' </summary>
    Public Class DB

        ''' <summary>
        ''' This is the backing field for Repository. It stays Nothing until the setter assigns a
        ''' value, because the getter never stores what it builds.
        ''' </summary>
        Private Shared _repository As ISubSonicRepository

        ''' <summary>
        ''' Resolved once when DB's shared fields initialize, using the same provider name that
        ''' every Schema property passes. The field is public and writable, and the Repository
        ''' getter reads it on each call. Reassigning it therefore changes the provider used by
        ''' repositories built afterwards.
        ''' </summary>
        Public Shared _provider As DataProvider = DataService.Providers("SubSonicProviderImagens")

        ''' <summary>
        ''' A private constructor, so DB cannot be instantiated from outside. All access goes
        ''' through its shared members.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Provides a strongly-typed repository for Linq to Sql queries.
        ''' </summary>
        Public Shared Property Repository() As ISubSonicRepository
            Get
                ' With no repository assigned, each read builds a new SubSonicRepository over
                ' _provider without storing it. Two consecutive reads therefore return different
                ' instances.
                If _repository Is Nothing Then
                    Return New SubSonicRepository(_provider)
                Else
                    ' Once a repository is assigned, every read returns that same instance. All
                    ' query helpers below then go through it.
                    Return _repository
                End If
            End Get
            Set(ByVal value As ISubSonicRepository)
                ' Assigning Nothing returns the getter to building a new repository on each read.
                _repository = value
            End Set
        End Property

        ''' <summary>
        ''' Returns a new Select query.
        ''' </summary>
        Public Shared Function SelectAllColumnsFrom(Of T As {New, RecordBase(Of T)})() As SubSonic.Select
            ' T must have a parameterless constructor and derive from RecordBase(Of T). The target
            ' table comes from T rather than from a name string.
            Return DB.Repository.SelectAllColumnsFrom(Of T)()
        End Function

        ''' <summary>
        ''' Returns a new Select query.
        ''' </summary>
        Public Shared Function [Select]() As SubSonic.Select
            ' Each helper reads DB.Repository once. With no repository assigned, each helper call
            ' therefore works against its own newly built repository. A call with no arguments
            ' binds to this overload rather than to the ParamArray ones.
            Return DB.Repository.Select()
        End Function

        ''' <summary>
        ''' Returns a new Select query.
        ''' </summary>
        Public Shared Function [Select](ByVal ParamArray columns As String()) As SubSonic.Select
            ' ParamArray lets callers list column names inline, such as DB.Select("ColA", "ColB").
            ' The resulting array is passed straight to the repository.
            Return DB.Repository.Select(columns)
        End Function

        ''' <summary>
        ''' Creates a new Select query.
        ''' </summary>
        Public Shared Function [Select](ByVal ParamArray aggregates As SubSonic.Aggregate()) As SubSonic.Select
            ' This overload is chosen when every argument is an Aggregate. A call mixing strings
            ' and Aggregate values matches neither ParamArray overload.
            Return DB.Repository.Select(aggregates)
        End Function

        ''' <summary>
        ''' Returns a new Update query.
        ''' </summary>
        Public Shared Function Update(Of T As {New, RecordBase(Of T)})() As SubSonic.Update
            ' Like SelectAllColumnsFrom, the table is taken from the type argument T.
            Return DB.Repository.Update(Of T)()
        End Function

        ''' <summary>
        ''' Returns a new Insert query.
        ''' </summary>
        Public Shared Function Insert() As SubSonic.Insert
            ' Insert takes no type argument, so the target table is named later on the returned
            ' builder.
            Return DB.Repository.Insert()
        End Function

        ''' <summary>
        ''' Returns a new Delete query.
        ''' </summary>
        Public Shared Function Delete() As SubSonic.Delete
            ' Delete also takes no type argument, so the table and any conditions are set on the
            ' returned builder.
            Return DB.Repository.Delete()
        End Function

        ''' <summary>
        ''' Returns a new InlineQuery query.
        ''' </summary>
        Public Shared Function Query() As InlineQuery
            ' Returns SubSonic's InlineQuery, through which the caller supplies its own SQL text
            ' against the same repository.
            Return DB.Repository.Query()
        End Function

    End Class

End Namespace
