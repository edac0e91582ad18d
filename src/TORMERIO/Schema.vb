Imports SubSonic

Namespace LorroTix.TORMERIO

    '''<summary>
    '''Strongly-typed collection of TableSchema.Table objects
    '''</summary>
    Public Class Schema
        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property _BDAnonimizada() As SubSonic.TableSchema.Table
            Get
                ' Each read calls DataService.GetSchema again, and this class keeps no copy of the
                ' result. The first argument is the table name the provider looks up. The second
                ' must match a SubSonic provider named SubSonicProviderIdentificacao in
                ' configuration, and every accessor in this class uses that same provider.
                Return DataService.GetSchema("_BDAnonimizada", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property _GenericLog() As SubSonic.TableSchema.Table
            Get
                ' The leading underscore belongs to both the table and the property name. If the
                ' table is renamed, the string must change with it.
                Return DataService.GetSchema("_GenericLog", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property _ModelPressistence() As SubSonic.TableSchema.Table
            Get
                ' The spelling must match the table exactly. _NewModelPersistence and
                ' ModelPersistence are separate tables, not other names for this one.
                Return DataService.GetSchema("_ModelPressistence", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property _NewModelPersistence() As SubSonic.TableSchema.Table
            Get
                ' This is a separate table from _ModelPressistence and ModelPersistence. Choosing
                ' the wrong accessor returns a different schema.
                Return DataService.GetSchema("_NewModelPersistence", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property _NomeBdIdent() As SubSonic.TableSchema.Table
            Get
                ' The table name is passed verbatim. A typo in the string still compiles and only
                ' fails when the schema is requested.
                Return DataService.GetSchema("_NomeBdIdent", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property A_Ata() As SubSonic.TableSchema.Table
            Get
                ' The property is singular but the table is A_Atas. Renaming the property affects
                ' only callers, while editing the string changes which table is read.
                Return DataService.GetSchema("A_Atas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property A_AtasMomento() As SubSonic.TableSchema.Table
            Get
                ' Here the property and the table names are identical, unlike A_Ata above.
                Return DataService.GetSchema("A_AtasMomento", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property A_AtasOutras_Atum() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Atum but the table is A_AtasOutras_Ata. Code that builds
                ' table names from property names would ask for a table that does not exist here,
                ' so look tables up by this string.
                Return DataService.GetSchema("A_AtasOutras_Ata", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property A_AtasOutras_OutrosElemento() As SubSonic.TableSchema.Table
            Get
                ' The table keeps the plural Elementos that the property drops.
                Return DataService.GetSchema("A_AtasOutras_OutrosElementos", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property A_AtasOutras_Participante() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, with no plural to reconcile.
                Return DataService.GetSchema("A_AtasOutras_Participante", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property A_AtasOutrosElemento() As SubSonic.TableSchema.Table
            Get
                ' A_AtasOutrosElementos is a different table from A_AtasOutras_OutrosElementos
                ' just above, despite the similar names.
                Return DataService.GetSchema("A_AtasOutrosElementos", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AbreviaturasQuestionarioBoolean() As SubSonic.TableSchema.Table
            Get
                ' This is the first of nine tables sharing the AbreviaturasQuestionario stem. Each
                ' such family here uses the suffixes Booleans, Dates, Fractals, Guids, Integers,
                ' Strings, Structure, Texts and Uniques. In the table names all of them are plural
                ' except Structure, while the properties are all singular.
                Return DataService.GetSchema("AbreviaturasQuestionarioBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AbreviaturasQuestionarioDate() As SubSonic.TableSchema.Table
            Get
                ' The table name is plural with Dates, while the property is singular.
                Return DataService.GetSchema("AbreviaturasQuestionarioDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AbreviaturasQuestionarioFractal() As SubSonic.TableSchema.Table
            Get
                ' The table name is plural with Fractals, while the property is singular.
                Return DataService.GetSchema("AbreviaturasQuestionarioFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AbreviaturasQuestionarioGuid() As SubSonic.TableSchema.Table
            Get
                ' The table name is plural with Guids, while the property is singular.
                Return DataService.GetSchema("AbreviaturasQuestionarioGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AbreviaturasQuestionarioInteger() As SubSonic.TableSchema.Table
            Get
                ' The table name is plural with Integers, while the property is singular.
                Return DataService.GetSchema("AbreviaturasQuestionarioIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AbreviaturasQuestionarioString() As SubSonic.TableSchema.Table
            Get
                ' The table name is plural with Strings, while the property is singular.
                Return DataService.GetSchema("AbreviaturasQuestionarioStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AbreviaturasQuestionarioStructure() As SubSonic.TableSchema.Table
            Get
                ' The Structure table has no trailing s, unlike the other eight tables in its
                ' family.
                Return DataService.GetSchema("AbreviaturasQuestionarioStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AbreviaturasQuestionarioText() As SubSonic.TableSchema.Table
            Get
                ' The table name is plural with Texts, while the property is singular.
                Return DataService.GetSchema("AbreviaturasQuestionarioTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AbreviaturasQuestionarioUnique() As SubSonic.TableSchema.Table
            Get
                ' The table name is plural with Uniques, while the property is singular.
                Return DataService.GetSchema("AbreviaturasQuestionarioUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AcessoServicoBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the AcessoServico family, which has the same nine-suffix layout as
                ' AbreviaturasQuestionario.
                Return DataService.GetSchema("AcessoServicoBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AcessoServicoDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AcessoServicoDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AcessoServicoFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AcessoServicoFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AcessoServicoGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AcessoServicoGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AcessoServicoInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AcessoServicoIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AcessoServicoString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AcessoServicoStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AcessoServicoStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("AcessoServicoStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AcessoServicoText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AcessoServicoTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AcessoServicoUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AcessoServicoUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AgendaPagamentoBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the AgendaPagamento family of nine tables, with plural table names
                ' except Structure.
                Return DataService.GetSchema("AgendaPagamentoBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AgendaPagamentoDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AgendaPagamentoDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AgendaPagamentoFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AgendaPagamentoFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AgendaPagamentoGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AgendaPagamentoGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AgendaPagamentoInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AgendaPagamentoIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AgendaPagamentoString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AgendaPagamentoStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AgendaPagamentoStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("AgendaPagamentoStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AgendaPagamentoText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AgendaPagamentoTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AgendaPagamentoUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AgendaPagamentoUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the AnosCriteriosAvaliacao family of nine tables.
                ' D_AnosCriteriosAvaliacaoSemestres is not one of them.
                Return DataService.GetSchema("AnosCriteriosAvaliacaoBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AnosCriteriosAvaliacaoDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AnosCriteriosAvaliacaoFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AnosCriteriosAvaliacaoGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AnosCriteriosAvaliacaoIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AnosCriteriosAvaliacaoStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("AnosCriteriosAvaliacaoStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AnosCriteriosAvaliacaoTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AnosCriteriosAvaliacaoUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Api_OauthAluno() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase API_ while the property uses Api_. The string is
                ' what reaches the provider, so keep its casing.
                Return DataService.GetSchema("API_OauthAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Api_OauthUtilizador() As SubSonic.TableSchema.Table
            Get
                ' Same casing difference as Api_OauthAluno: the table is API_OauthUtilizador.
                Return DataService.GetSchema("API_OauthUtilizador", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ApiEndPoint() As SubSonic.TableSchema.Table
            Get
                ' No underscore here, so this is not one of the API_ tables. Its name matches the
                ' property exactly.
                Return DataService.GetSchema("ApiEndPoint", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ArtigosBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Artigos family of nine tables, with plural table names except
                ' Structure.
                Return DataService.GetSchema("ArtigosBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ArtigosDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ArtigosDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ArtigosFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ArtigosFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ArtigosGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ArtigosGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ArtigosInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ArtigosIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ArtigosString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ArtigosStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ArtigosStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("ArtigosStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ArtigosText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ArtigosTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ArtigosUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ArtigosUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtividadeBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Atividade family of nine tables, with plural table names except
                ' Structure.
                Return DataService.GetSchema("AtividadeBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtividadeDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AtividadeDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtividadeFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AtividadeFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtividadeGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AtividadeGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtividadeInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AtividadeIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtividadeString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AtividadeStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtividadeStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("AtividadeStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtividadeText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AtividadeTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtividadeUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AtividadeUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoDinamizadorBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the AvaliacaoDinamizador family of nine tables, with plural table
                ' names except Structure.
                Return DataService.GetSchema("AvaliacaoDinamizadorBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoDinamizadorDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoDinamizadorDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoDinamizadorFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoDinamizadorFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoDinamizadorGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoDinamizadorGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoDinamizadorInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoDinamizadorIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoDinamizadorString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoDinamizadorStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoDinamizadorStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("AvaliacaoDinamizadorStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoDinamizadorText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoDinamizadorTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoDinamizadorUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoDinamizadorUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoParticipanteNaoAlunoBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the AvaliacaoParticipanteNaoAluno family of nine tables, with plural
                ' table names except Structure.
                Return DataService.GetSchema("AvaliacaoParticipanteNaoAlunoBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoParticipanteNaoAlunoDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoParticipanteNaoAlunoDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoParticipanteNaoAlunoFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoParticipanteNaoAlunoFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoParticipanteNaoAlunoGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoParticipanteNaoAlunoGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoParticipanteNaoAlunoInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoParticipanteNaoAlunoIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoParticipanteNaoAlunoString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoParticipanteNaoAlunoStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoParticipanteNaoAlunoStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("AvaliacaoParticipanteNaoAlunoStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoParticipanteNaoAlunoText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoParticipanteNaoAlunoTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoParticipanteNaoAlunoUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("AvaliacaoParticipanteNaoAlunoUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property C_AnexosCircular() As SubSonic.TableSchema.Table
            Get
                ' The C_ prefix is kept in both the property and the table name for this group.
                Return DataService.GetSchema("C_AnexosCircular", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property C_Circular() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("C_Circular", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property C_CircularLeitura() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("C_CircularLeitura", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property C_CircularProduto() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("C_CircularProduto", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property C_CircularProdutoAluno() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("C_CircularProdutoAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property C_CircularPublicoAlvo() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("C_CircularPublicoAlvo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property C_ConfiguracoesSm() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Sm while the table ends in Sms. The final letter is not
                ' part of a suffix shared with other tables.
                Return DataService.GetSchema("C_ConfiguracoesSms", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property C_LinhaConfiguracoesSumario() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Sumarios, plural, while the property is singular.
                Return DataService.GetSchema("C_LinhaConfiguracoesSumarios", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Campanha() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, with no prefix.
                Return DataService.GetSchema("Campanha", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CandidaturaBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Candidatura family of nine tables. MINICM_Candidatura is a
                ' separate table.
                Return DataService.GetSchema("CandidaturaBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CandidaturaDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("CandidaturaDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CandidaturaFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("CandidaturaFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CandidaturaGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("CandidaturaGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CandidaturaInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("CandidaturaIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CandidaturaString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("CandidaturaStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CandidaturaStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("CandidaturaStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CandidaturaText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("CandidaturaTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CandidaturaUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("CandidaturaUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ComunicacaoSupervisorExterna() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly. DestinatarioComunicacaoSupervisorExterna is a separate
                ' table.
                Return DataService.GetSchema("ComunicacaoSupervisorExterna", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfigPublicarQBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the ConfigPublicarQ family of nine tables, with plural table names
                ' except Structure.
                Return DataService.GetSchema("ConfigPublicarQBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfigPublicarQDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ConfigPublicarQDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfigPublicarQFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ConfigPublicarQFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfigPublicarQGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ConfigPublicarQGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfigPublicarQInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ConfigPublicarQIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfigPublicarQString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ConfigPublicarQStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfigPublicarQStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("ConfigPublicarQStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfigPublicarQText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ConfigPublicarQTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfigPublicarQUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ConfigPublicarQUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnoLectivo() As SubSonic.TableSchema.Table
            Get
                ' The property drops the D_ prefix of D_AnoLectivo. Searching for D_AnoLectivo
                ' finds this string, not the property.
                Return DataService.GetSchema("D_AnoLectivo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnoLectivoGrelha() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_AnoLectivoGrelha", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnoLectivoTempoLectivo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_AnoLectivoTempoLectivo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AnosCriteriosAvaliacaoSemestre() As SubSonic.TableSchema.Table
            Get
                ' This reads D_AnosCriteriosAvaliacaoSemestres, which is not part of the
                ' AnosCriteriosAvaliacao family of nine tables. The property drops both the prefix
                ' and the final s.
                Return DataService.GetSchema("D_AnosCriteriosAvaliacaoSemestres", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AtasOutras_Estrutura() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property but kept in the table name. This is
                ' not one of the Estrutura tables further down.
                Return DataService.GetSchema("D_AtasOutras_Estrutura", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property AvaliacaoQualitativa() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_AvaliacaoQualitativa", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Cae() As SubSonic.TableSchema.Table
            Get
                ' The property Cae maps to the uppercase D_CAE, so the property's casing does not
                ' match the table's.
                Return DataService.GetSchema("D_CAE", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ComentariosPlanoTurma() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_ComentariosPlanoTurma", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Configuracao() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped. This is the D_Configuracao table, not
                ' C_ConfiguracoesSms.
                Return DataService.GetSchema("D_Configuracao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ConfiguradorPlanoTurma() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_ConfiguradorPlanoTurma", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CoordenadorEscolaAgrupamento() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped. This is separate from D_CoordenadorEscolas.
                Return DataService.GetSchema("D_CoordenadorEscolaAgrupamento", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CoordenadorEscola() As SubSonic.TableSchema.Table
            Get
                ' The table is D_CoordenadorEscolas with a plural s. It is separate from
                ' D_CoordenadorEscolaAgrupamento above.
                Return DataService.GetSchema("D_CoordenadorEscolas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CriteriosAvalV2() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_CriteriosAvalV2", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CriteriosAvalV2AnoLetivo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_CriteriosAvalV2AnoLetivo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CriteriosAvalV2Avaliacao() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_CriteriosAvalV2Avaliacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CriteriosAvalV2Instrumento() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Instrumentos, plural, while the property is singular.
                Return DataService.GetSchema("D_CriteriosAvalV2Instrumentos", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Departamento() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_Departamento", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DepartamentoGrupo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_DepartamentoGrupo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DominiosParaCriteriosProfissional() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_DominiosParaCriteriosProfissional", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Dre() As SubSonic.TableSchema.Table
            Get
                ' The property Dre maps to the uppercase D_DRE, so its casing differs from the
                ' table's.
                Return DataService.GetSchema("D_DRE", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EncarregadoEducacao() As SubSonic.TableSchema.Table
            Get
                ' This reads D_EncarregadoEducacao, not tmp_D_EncarregadoEducacaov2.
                Return DataService.GetSchema("D_EncarregadoEducacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquivEscalaoSIGE3() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_EquivEscalaoSIGE3", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquivEscalaoSIGE3Escalo() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Escalo while the table ends in Escaloes. The table name is
                ' the one passed to the provider.
                Return DataService.GetSchema("D_EquivEscalaoSIGE3Escaloes", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscalaoAseExtra() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_EscalaoAseExtra", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Escola() As SubSonic.TableSchema.Table
            Get
                ' This reads D_Escola. It is not the Escola family of nine tables named
                ' EscolaBooleans to EscolaUniques, which have no D_ prefix.
                Return DataService.GetSchema("D_Escola", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolasAgrupamento() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_EscolasAgrupamento", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolasAgrupamentoConfiguracoesAnoLectivo_Unused() As SubSonic.TableSchema.Table
            Get
                ' The property ends in _Unused while the table string ends in lowercase _unused.
                ' Keep the string's casing when editing.
                Return DataService.GetSchema("D_EscolasAgrupamentoConfiguracoesAnoLectivo_unused", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolasAgrupamentoNivelEnsino() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_EscolasAgrupamentoNivelEnsino", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Fct() As SubSonic.TableSchema.Table
            Get
                ' The property Fct maps to the uppercase D_FCT, so its casing differs from the
                ' table's.
                Return DataService.GetSchema("D_FCT", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property FeriadosAnoLetivo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_FeriadosAnoLetivo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GamaIP() As SubSonic.TableSchema.Table
            Get
                ' The property is GamaIP while the table is D_GamaIPs, with a plural s after the
                ' capitals.
                Return DataService.GetSchema("D_GamaIPs", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacao1CicloSecundario() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_Habilitacao1CicloSecundario", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacao1CicloSecundarioDisciplina() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Disciplinas, plural, while the property is singular.
                Return DataService.GetSchema("D_Habilitacao1CicloSecundarioDisciplinas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacao2CicloSecundario() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_Habilitacao2CicloSecundario", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacao2CicloSecundarioDisciplina() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Disciplinas, plural, while the property is singular.
                Return DataService.GetSchema("D_Habilitacao2CicloSecundarioDisciplinas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacaoLicenciatura() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_HabilitacaoLicenciatura", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacaoLicenciaturaDisciplina() As SubSonic.TableSchema.Table
            Get
                ' This table stays singular as D_HabilitacaoLicenciaturaDisciplina, unlike the
                ' Disciplinas tables for 1Ciclo, 2Ciclo, Primario and Retep.
                Return DataService.GetSchema("D_HabilitacaoLicenciaturaDisciplina", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacaoPrimario() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_HabilitacaoPrimario", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacaoPrimarioDisciplina() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Disciplinas, plural, while the property is singular.
                Return DataService.GetSchema("D_HabilitacaoPrimarioDisciplinas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacaoRetep() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_HabilitacaoRetep", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacaoRetepDisciplina() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Disciplinas, plural, while the property is singular.
                Return DataService.GetSchema("D_HabilitacaoRetepDisciplinas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacaoVocacional() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_HabilitacaoVocacional", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacaoVocacionalDisciplina() As SubSonic.TableSchema.Table
            Get
                ' This table stays singular as D_HabilitacaoVocacionalDisciplina. Do not pluralise
                ' it to match its siblings.
                Return DataService.GetSchema("D_HabilitacaoVocacionalDisciplina", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacaoVocacionalModulo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped, and the table stays singular as Modulo.
                Return DataService.GetSchema("D_HabilitacaoVocacionalModulo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitaco() As SubSonic.TableSchema.Table
            Get
                ' The property Habilitaco maps to D_Habilitacoes. Both the prefix and the plural
                ' ending differ, so a name-based search for Habilitacoes will not find this
                ' accessor.
                Return DataService.GetSchema("D_Habilitacoes", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes1Ciclo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped. This reads Habilitacoes1Ciclo, not the Habilitaco
                ' accessor's D_Habilitacoes.
                Return DataService.GetSchema("D_Habilitacoes1Ciclo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes1CicloNota() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Notas, plural, while the property is singular.
                Return DataService.GetSchema("D_Habilitacoes1CicloNotas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes2Ciclo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_Habilitacoes2Ciclo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes2CicloCEF() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_Habilitacoes2CicloCEF", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes2CicloNota() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Notas, while the CEF variant below keeps Notas in the property
                ' name as well.
                Return DataService.GetSchema("D_Habilitacoes2CicloNotas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes2CicloNotasCEF() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped, and Notas stays plural on both sides here.
                Return DataService.GetSchema("D_Habilitacoes2CicloNotasCEF", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes3Ciclo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_Habilitacoes3Ciclo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes3CicloCEF() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_Habilitacoes3CicloCEF", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes3CicloNota() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Notas, plural, while the property is singular.
                Return DataService.GetSchema("D_Habilitacoes3CicloNotas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes3CicloNotasCEF() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped, and Notas stays plural on both sides here.
                Return DataService.GetSchema("D_Habilitacoes3CicloNotasCEF", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Habilitacoes3CicloNotasRegistosAlteradosFQ() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped, and the rest of the name matches.
                Return DataService.GetSchema("D_Habilitacoes3CicloNotasRegistosAlteradosFQ", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesArtistico() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_HabilitacoesArtistico", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesCEFTipo4eCFC() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_HabilitacoesCEFTipo4eCFC", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesCEFTipo4eCFCNota() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Notas, plural, while the property is singular.
                Return DataService.GetSchema("D_HabilitacoesCEFTipo4eCFCNotas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesCEFTipo5e6() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_HabilitacoesCEFTipo5e6", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesCEFTipo5e6Nota() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Notas, plural, while the property is singular.
                Return DataService.GetSchema("D_HabilitacoesCEFTipo5e6Notas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesDisciplinasNotasArt() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped, and Disciplinas and Notas stay plural on both sides
                ' here.
                Return DataService.GetSchema("D_HabilitacoesDisciplinasNotasArt", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesNota() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Notas, plural, while the property is singular.
                Return DataService.GetSchema("D_HabilitacoesNotas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesSecundario() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_HabilitacoesSecundario", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesSecundario_Log() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped, while the _Log suffix is kept.
                Return DataService.GetSchema("D_HabilitacoesSecundario_Log", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesSecundarioMediasApagada() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Apagadas, plural, while the property is singular.
                Return DataService.GetSchema("D_HabilitacoesSecundarioMediasApagadas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HabilitacoesSecundarioNota() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Notas, plural, while the property is singular.
                Return DataService.GetSchema("D_HabilitacoesSecundarioNotas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property InstrumentosAvaliacao() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_InstrumentosAvaliacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LigacaoUtilizadorProfessor() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_LigacaoUtilizadorProfessor", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogSIGAUnicard() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_LogSIGAUnicard", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogUpdateEscalaoPeloSIGA() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_LogUpdateEscalaoPeloSIGA", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Mensagen() As SubSonic.TableSchema.Table
            Get
                ' The property Mensagen maps to D_Mensagens. This is a different table from
                ' M_MensagemAluno and S_SumarioAdendaMensagem.
                Return DataService.GetSchema("D_Mensagens", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MotivoDisciplinar() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_MotivoDisciplinar", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MotivoJustificacaoFaltum() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Faltum but the table is D_MotivoJustificacaoFalta, and the
                ' D_ prefix is dropped too. Only the string reaches GetSchema, so keep it exactly
                ' as it is.
                Return DataService.GetSchema("D_MotivoJustificacaoFalta", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MotivosSumarioNaoNumerado() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_MotivosSumarioNaoNumerado", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property NomeAnoEscolar() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_NomeAnoEscolar", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Organizacao() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_Organizacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property OrganizacaoPeriodo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_OrganizacaoPeriodo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property OrgaoGestao() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_OrgaoGestao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PenaDisciplinar() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_PenaDisciplinar", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PercursoEscolarAluno() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_PercursoEscolarAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PercursoPosEscola() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_PercursoPosEscola", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanificacaoConteudo() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Conteudos, plural, while the property is singular.
                Return DataService.GetSchema("D_PlanificacaoConteudos", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PreMatricula() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_PreMatricula", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Professor() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped. This is D_Professor, not P_ProfessorFalta.
                Return DataService.GetSchema("D_Professor", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ProfessorGrupo() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_ProfessorGrupo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoDeEntradaConsultum() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Consultum while the table ends in Consulta. Renaming the
                ' property is local to callers, but editing the string changes which table is
                ' read.
                Return DataService.GetSchema("D_RegistoDeEntradaConsulta", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoFalhaEntradaConsultum() As SubSonic.TableSchema.Table
            Get
                ' The same Consultum versus Consulta difference as RegistoDeEntradaConsultum, plus
                ' the dropped D_ prefix.
                Return DataService.GetSchema("D_RegistoFalhaEntradaConsulta", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistosDeManutencao() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_RegistosDeManutencao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RenovacaoMatriculaVocPro() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_RenovacaoMatriculaVocPro", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Sae() As SubSonic.TableSchema.Table
            Get
                ' The property Sae maps to the uppercase D_SAE, so its casing differs from the
                ' table's.
                Return DataService.GetSchema("D_SAE", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SubDominio() As SubSonic.TableSchema.Table
            Get
                ' The table is D_SubDominios, plural, while the property is singular.
                Return DataService.GetSchema("D_SubDominios", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SumarioPlanificacao() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_SumarioPlanificacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TemplatePlanoTurma() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_TemplatePlanoTurma", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TipoFiltro() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped. This is separate from D_TipoFiltroValores.
                Return DataService.GetSchema("D_TipoFiltro", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TipoFiltroValore() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Valore while the table is D_TipoFiltroValores. It is a
                ' separate table from D_TipoFiltro just above.
                Return DataService.GetSchema("D_TipoFiltroValores", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TipoVacina() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_TipoVacina", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TipoVacinaCorrespondeWinga() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_TipoVacinaCorrespondeWinga", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TransferenciaAluno() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_TransferenciaAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Versao() As SubSonic.TableSchema.Table
            Get
                ' The D_ prefix is dropped from the property only.
                Return DataService.GetSchema("D_Versao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DadosEscolaBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the DadosEscola family of nine tables, with plural table names
                ' except Structure.
                Return DataService.GetSchema("DadosEscolaBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DadosEscolaDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DadosEscolaDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DadosEscolaFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DadosEscolaFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DadosEscolaGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DadosEscolaGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DadosEscolaInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DadosEscolaIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DadosEscolaString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DadosEscolaStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DadosEscolaStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("DadosEscolaStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DadosEscolaText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DadosEscolaTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DadosEscolaUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DadosEscolaUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DailyLogTaskPAABoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the DailyLogTaskPAA family of nine tables, with plural table names
                ' except Structure.
                Return DataService.GetSchema("DailyLogTaskPAABooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DailyLogTaskPAADate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DailyLogTaskPAADates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DailyLogTaskPAAFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DailyLogTaskPAAFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DailyLogTaskPAAGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DailyLogTaskPAAGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DailyLogTaskPAAInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DailyLogTaskPAAIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DailyLogTaskPAAString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DailyLogTaskPAAStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DailyLogTaskPAAStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("DailyLogTaskPAAStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DailyLogTaskPAAText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DailyLogTaskPAATexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DailyLogTaskPAAUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("DailyLogTaskPAAUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DestinatarioComunicacaoSupervisorExterna() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly. ComunicacaoSupervisorExterna is a separate table.
                Return DataService.GetSchema("DestinatarioComunicacaoSupervisorExterna", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_Acomodacao() As SubSonic.TableSchema.Table
            Get
                ' The DL54_ prefix is kept on both sides for this group.
                Return DataService.GetSchema("DL54_Acomodacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_AcomodacaoAluno() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("DL54_AcomodacaoAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_AcomodacaoAlunoLog() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("DL54_AcomodacaoAlunoLog", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_AcomodacaoCategorium() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Categorium but the table is DL54_AcomodacaoCategoria. The
                ' DL54_ prefix is kept on both sides.
                Return DataService.GetSchema("DL54_AcomodacaoCategoria", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_ConfiguracoesLog() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("DL54_ConfiguracoesLog", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_EquipaEMAEI() As SubSonic.TableSchema.Table
            Get
                ' DL54_EquipaEMAEI is not part of the Equipa family of nine tables.
                Return DataService.GetSchema("DL54_EquipaEMAEI", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_Estagio() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("DL54_Estagio", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_FundamentacaoAlunoDisciplina() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("DL54_FundamentacaoAlunoDisciplina", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_Medida() As SubSonic.TableSchema.Table
            Get
                ' This is separate from DL54_ProcessoMedidas.
                Return DataService.GetSchema("DL54_Medida", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_Processo() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("DL54_Processo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_ProcessoLog() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("DL54_ProcessoLog", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_ProcessoMedida() As SubSonic.TableSchema.Table
            Get
                ' The table is DL54_ProcessoMedidas, plural. It is separate from DL54_Medida.
                Return DataService.GetSchema("DL54_ProcessoMedidas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_QuestionarioResposta() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Respostas, plural, while the property is singular.
                Return DataService.GetSchema("DL54_QuestionarioRespostas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_Responsavel() As SubSonic.TableSchema.Table
            Get
                ' DL54_Responsavel is unrelated to the Responsavel family further down, whose
                ' tables have no DL54_ prefix.
                Return DataService.GetSchema("DL54_Responsavel", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property DL54_Sinalizacao() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly, prefix included.
                Return DataService.GetSchema("DL54_Sinalizacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EmailApagado() As SubSonic.TableSchema.Table
            Get
                ' The E_ prefix is dropped from the property for all the Email tables.
                Return DataService.GetSchema("E_EmailApagado", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EmailAssinatura() As SubSonic.TableSchema.Table
            Get
                ' The E_ prefix is dropped from the property only.
                Return DataService.GetSchema("E_EmailAssinatura", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EmailEnviado() As SubSonic.TableSchema.Table
            Get
                ' The E_ prefix is dropped from the property only.
                Return DataService.GetSchema("E_EmailEnviado", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EmailLog() As SubSonic.TableSchema.Table
            Get
                ' The E_ prefix is dropped from the property only.
                Return DataService.GetSchema("E_EmailLog", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EmailValidacao() As SubSonic.TableSchema.Table
            Get
                ' The E_ prefix is dropped from the property only.
                Return DataService.GetSchema("E_EmailValidacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EmprestimoRecurso() As SubSonic.TableSchema.Table
            Get
                ' The table is EmprestimoRecursos, plural, while the property is singular.
                Return DataService.GetSchema("EmprestimoRecursos", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquipaBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Equipa family of nine tables, with plural table names except
                ' Structure.
                Return DataService.GetSchema("EquipaBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquipaDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EquipaDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquipaFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EquipaFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquipaGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EquipaGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquipaInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EquipaIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquipaString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EquipaStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquipaStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("EquipaStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquipaText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EquipaTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EquipaUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EquipaUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolaBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Escola family of nine tables, which have no prefix and are
                ' separate from D_Escola.
                Return DataService.GetSchema("EscolaBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolaDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EscolaDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolaFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EscolaFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolaGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EscolaGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolaInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EscolaIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolaString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EscolaStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolaStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("EscolaStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolaText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EscolaTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EscolaUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EscolaUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EstruturaBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Estrutura family of nine tables, with plural table names except
                ' Structure.
                Return DataService.GetSchema("EstruturaBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EstruturaDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EstruturaDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EstruturaFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EstruturaFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EstruturaGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EstruturaGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EstruturaInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EstruturaIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EstruturaString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EstruturaStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EstruturaStructure() As SubSonic.TableSchema.Table
            Get
                ' The table is EstruturaStructure, with no trailing s.
                Return DataService.GetSchema("EstruturaStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EstruturaText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EstruturaTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property EstruturaUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("EstruturaUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Fornecedor() As SubSonic.TableSchema.Table
            Get
                ' The F_ prefix is dropped from the property only.
                Return DataService.GetSchema("F_Fornecedor", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property FornecedorApagado() As SubSonic.TableSchema.Table
            Get
                ' The F_ prefix is dropped from the property only.
                Return DataService.GetSchema("F_FornecedorApagado", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property F_FornecedorCopium() As SubSonic.TableSchema.Table
            Get
                ' The table string is lowercase f_fornecedorCopia, unlike F_Fornecedor and
                ' F_FornecedorApagado, and the property ends in Copium. Copy the string's casing
                ' exactly rather than matching it to the property.
                Return DataService.GetSchema("f_fornecedorCopia", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_Agenda() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_ while the property uses Faturacao_.
                ' Every accessor in this group passes the uppercase form.
                Return DataService.GetSchema("FATURACAO_Agenda", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_AlunoCliente() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_AlunoCliente", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_AlunoEmailInstitucional() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_AlunoEmailInstitucional", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_ConfProdutoCiclo() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_ConfProdutoCiclo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_DocumentoDeLiquidacao() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_DocumentoDeLiquidacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_DocumentoDeVenda() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_DocumentoDeVenda", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_DocumentoIncobravel() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_DocumentoIncobravel", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_DocumentoPendenteCC() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_DocumentoPendenteCC", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_LinhaAgenda() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_LinhaAgenda", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_LinhaDocumentoDeLiquidacao() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_LinhaDocumentoDeLiquidacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_LinhaDocumentoDeVenda() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_LinhaDocumentoDeVenda", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Faturacao_LinhaDocumentoPendenteCC() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase FATURACAO_.
                Return DataService.GetSchema("FATURACAO_LinhaDocumentoPendenteCC", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Grafico family, whose nine tables are split by the
                ' GraficoPublicacoes entries.
                Return DataService.GetSchema("GraficoBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoPublicacoesBoolean() As SubSonic.TableSchema.Table
            Get
                ' GraficoPublicacoes is its own family of nine tables, separate from the Grafico
                ' family that surrounds it.
                Return DataService.GetSchema("GraficoPublicacoesBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoPublicacoesDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoPublicacoesDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoPublicacoesFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoPublicacoesFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoPublicacoesGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoPublicacoesGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoPublicacoesInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoPublicacoesIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoPublicacoesString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoPublicacoesStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoPublicacoesStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("GraficoPublicacoesStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoPublicacoesText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoPublicacoesTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoPublicacoesUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoPublicacoesUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoString() As SubSonic.TableSchema.Table
            Get
                ' This reads GraficoStrings, the Grafico table that resumes after the
                ' GraficoPublicacoes family.
                Return DataService.GetSchema("GraficoStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("GraficoStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property GraficoUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("GraficoUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Horario() As SubSonic.TableSchema.Table
            Get
                ' The H_ prefix is dropped from the property only.
                Return DataService.GetSchema("H_Horario", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Horario_MigraPriCiclo2013() As SubSonic.TableSchema.Table
            Get
                ' The H_ prefix is dropped, and the rest of the name, digits included, matches the
                ' table.
                Return DataService.GetSchema("H_Horario_MigraPriCiclo2013", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HorarioData() As SubSonic.TableSchema.Table
            Get
                ' The table is H_HorarioDatas, plural, while the property is singular.
                Return DataService.GetSchema("H_HorarioDatas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HorarioDisciplina() As SubSonic.TableSchema.Table
            Get
                ' The H_ prefix is dropped from the property only.
                Return DataService.GetSchema("H_HorarioDisciplina", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HorarioModulo() As SubSonic.TableSchema.Table
            Get
                ' The table is H_HorarioModulos, plural, while the property is singular.
                Return DataService.GetSchema("H_HorarioModulos", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HorarioProfessor() As SubSonic.TableSchema.Table
            Get
                ' The H_ prefix is dropped from the property only.
                Return DataService.GetSchema("H_HorarioProfessor", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HorarioTurma() As SubSonic.TableSchema.Table
            Get
                ' The H_ prefix is dropped from the property only.
                Return DataService.GetSchema("H_HorarioTurma", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Sala() As SubSonic.TableSchema.Table
            Get
                ' The property Sala drops the H_ prefix of H_Sala. Nothing in the property name
                ' ties it to the other H_ tables.
                Return DataService.GetSchema("H_Sala", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property HistoricoVerso() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Verso while the table is HistoricoVersoes. No prefix is
                ' involved here, only the ending.
                Return DataService.GetSchema("HistoricoVersoes", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property BoletimVacina() As SubSonic.TableSchema.Table
            Get
                ' The property drops both the I_ prefix and the plural s of I_BoletimVacinas.
                Return DataService.GetSchema("I_BoletimVacinas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ContactosUrgentesAluno() As SubSonic.TableSchema.Table
            Get
                ' The I_ prefix is dropped from the property only.
                Return DataService.GetSchema("I_ContactosUrgentesAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property FamiliaAluno() As SubSonic.TableSchema.Table
            Get
                ' The I_ prefix is dropped from the property only.
                Return DataService.GetSchema("I_FamiliaAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property IdentAluno() As SubSonic.TableSchema.Table
            Get
                ' This reads I_IdentAluno, not tmp_I_IdentAluno or tmp_I_IdentAlunov2.
                Return DataService.GetSchema("I_IdentAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property IdentAlunoLog() As SubSonic.TableSchema.Table
            Get
                ' The I_ prefix is dropped from the property only.
                Return DataService.GetSchema("I_IdentAlunoLog", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PreInscricaoAluno() As SubSonic.TableSchema.Table
            Get
                ' The I_ prefix is dropped from the property only.
                Return DataService.GetSchema("I_PreInscricaoAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PreRegistoAluno() As SubSonic.TableSchema.Table
            Get
                ' The I_ prefix is dropped from the property only.
                Return DataService.GetSchema("I_PreRegistoAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PreRegistoAlunoSecundario() As SubSonic.TableSchema.Table
            Get
                ' The I_ prefix is dropped from the property only.
                Return DataService.GetSchema("I_PreRegistoAlunoSecundario", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property L_FiltrosRegular() As SubSonic.TableSchema.Table
            Get
                ' The L_ prefix is kept on both sides.
                Return DataService.GetSchema("L_FiltrosRegular", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Log family of nine tables, interleaved with LogFat, LoginDoAluno
                ' and LogPermanente.
                Return DataService.GetSchema("LogBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("LogDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogFat() As SubSonic.TableSchema.Table
            Get
                ' LogFat sits among the Log family accessors but is not one of its nine suffixed
                ' tables.
                Return DataService.GetSchema("LogFat", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("LogFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("LogGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LoginDoAluno() As SubSonic.TableSchema.Table
            Get
                ' LoginDoAluno sits among the Log family accessors but is not one of its nine
                ' suffixed tables.
                Return DataService.GetSchema("LoginDoAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("LogIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogPermanente() As SubSonic.TableSchema.Table
            Get
                ' LogPermanente sits among the Log family accessors but is not one of its nine
                ' suffixed tables.
                Return DataService.GetSchema("LogPermanente", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("LogStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("LogStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("LogTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property LogUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("LogUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property FicheiroRegistoDisciplinar() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped from the property only.
                Return DataService.GetSchema("M_FicheiroRegistoDisciplinar", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MapasEQAVET() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped from the property only.
                Return DataService.GetSchema("M_MapasEQAVET", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaComportamentoAluno() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped from the property only.
                Return DataService.GetSchema("M_MatriculaComportamentoAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaComportamentoAlunoModulo() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped from the property only.
                Return DataService.GetSchema("M_MatriculaComportamentoAlunoModulo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MensagemAluno() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped from the property only.
                Return DataService.GetSchema("M_MensagemAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ParametroMega() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped from the property only.
                Return DataService.GetSchema("M_ParametroMega", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoJustificaoFalta() As SubSonic.TableSchema.Table
            Get
                ' The property drops the plural s of Faltas as well as the M_ prefix.
                Return DataService.GetSchema("M_PedidoJustificaoFaltas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoJustificaoFaltas_Faltum() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Faltum while the table ends in _Falta. This table is
                ' separate from M_PedidoJustificaoFaltas above despite sharing its stem.
                Return DataService.GetSchema("M_PedidoJustificaoFaltas_Falta", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoAprendizagemIntegradaConteudosLingua() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped from the property only.
                Return DataService.GetSchema("M_RegistoAprendizagemIntegradaConteudosLingua", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoCertificadoAluno() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped from the property only.
                Return DataService.GetSchema("M_RegistoCertificadoAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoCidadaniaDesenvolvimento() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped from the property only.
                Return DataService.GetSchema("M_RegistoCidadaniaDesenvolvimento", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoDisciplinar() As SubSonic.TableSchema.Table
            Get
                ' The M_ prefix is dropped. This is separate from M_FicheiroRegistoDisciplinar.
                Return DataService.GetSchema("M_RegistoDisciplinar", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RoteiroMoitum() As SubSonic.TableSchema.Table
            Get
                ' The property name and the table name M_RoteiroSybenia share only the Roteiro
                ' stem. Search by the string when tracing which table this reads, not by the
                ' property name.
                Return DataService.GetSchema("M_RoteiroSybenia", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RoteiroSybeniaDetalhe() As SubSonic.TableSchema.Table
            Get
                ' This table sits beside M_RoteiroSybenia, but here the property follows the
                ' table name once the M_ prefix is removed.
                Return DataService.GetSchema("M_RoteiroSybeniaDetalhe", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MandatosBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Mandatos family of nine tables, with plural table names except
                ' Structure.
                Return DataService.GetSchema("MandatosBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MandatosDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MandatosDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MandatosFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MandatosFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MandatosGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MandatosGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MandatosInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MandatosIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MandatosString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MandatosStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MandatosStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("MandatosStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MandatosText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MandatosTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MandatosUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MandatosUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaDadosExtraBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the MatriculaDadosExtra family of nine tables, with plural table
                ' names except Structure.
                Return DataService.GetSchema("MatriculaDadosExtraBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaDadosExtraDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MatriculaDadosExtraDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaDadosExtraFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MatriculaDadosExtraFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaDadosExtraGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MatriculaDadosExtraGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaDadosExtraInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MatriculaDadosExtraIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaDadosExtraString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MatriculaDadosExtraStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaDadosExtraStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("MatriculaDadosExtraStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaDadosExtraText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MatriculaDadosExtraTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MatriculaDadosExtraUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("MatriculaDadosExtraUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Me_ManualEscolar() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is ME_ while the property uses Me_.
                Return DataService.GetSchema("ME_ManualEscolar", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Me_ManualEscolarAnoLetivo() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase ME_.
                Return DataService.GetSchema("ME_ManualEscolarAnoLetivo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Minicm_Candidatura() As SubSonic.TableSchema.Table
            Get
                ' MINICM_Candidatura is a different table from the Candidatura family of nine. The
                ' property also uses Minicm_ where the table uses the uppercase MINICM_.
                Return DataService.GetSchema("MINICM_Candidatura", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Minicm_CandidaturasCab() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase MINICM_.
                Return DataService.GetSchema("MINICM_CandidaturasCab", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Minicm_Log() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase MINICM_.
                Return DataService.GetSchema("MINICM_Log", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Minicm_OfertaDaRede() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase MINICM_.
                Return DataService.GetSchema("MINICM_OfertaDaRede", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ModelPersistence() As SubSonic.TableSchema.Table
            Get
                ' This is a separate table from _ModelPressistence and _NewModelPersistence, with
                ' no leading underscore.
                Return DataService.GetSchema("ModelPersistence", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MyBrivozaAutorizacao() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly.
                Return DataService.GetSchema("MyBrivozaAutorizacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property MyBrivozaResultLog() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly.
                Return DataService.GetSchema("MyBrivozaResultLog", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Notificacao() As SubSonic.TableSchema.Table
            Get
                ' This is separate from P_NotificacaoProfessor.
                Return DataService.GetSchema("Notificacao", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property O_LogOficio() As SubSonic.TableSchema.Table
            Get
                ' The table is O_LogOficios, plural. The O_ prefix is kept in the property.
                Return DataService.GetSchema("O_LogOficios", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CalendarioEquipaPedagogicaActa() As SubSonic.TableSchema.Table
            Get
                ' The table ends in Actas, plural, and the property drops the P_ prefix.
                Return DataService.GetSchema("P_CalendarioEquipaPedagogicaActas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CalendarioReunioesOrdemTrabalhoProfissional() As SubSonic.TableSchema.Table
            Get
                ' The P_ prefix is dropped from the property only.
                Return DataService.GetSchema("P_CalendarioReunioesOrdemTrabalhoProfissional", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property CalendarioReunioesProfissional() As SubSonic.TableSchema.Table
            Get
                ' The P_ prefix is dropped from the property only.
                Return DataService.GetSchema("P_CalendarioReunioesProfissional", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property NotificacaoApagadaProfessorLog() As SubSonic.TableSchema.Table
            Get
                ' The P_ prefix is dropped from the property only.
                Return DataService.GetSchema("P_NotificacaoApagadaProfessorLog", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property NotificacaoProfessor() As SubSonic.TableSchema.Table
            Get
                ' The P_ prefix is dropped from the property only.
                Return DataService.GetSchema("P_NotificacaoProfessor", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PessoalNaoExportaSIGA_Unused() As SubSonic.TableSchema.Table
            Get
                ' Unlike EscolasAgrupamentoConfiguracoesAnoLectivo_Unused, here the table string
                ' keeps the capital U of _Unused.
                Return DataService.GetSchema("P_PessoalNaoExportaSIGA_Unused", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ProfessorFaltum() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Faltum and maps to P_ProfessorFalta with the P_ prefix
                ' dropped. It is a different table from M_PedidoJustificaoFaltas.
                Return DataService.GetSchema("P_ProfessorFalta", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Paa_Ficheiro() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is PAA_ while the property uses Paa_.
                Return DataService.GetSchema("PAA_Ficheiro", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Paa_ImageActivity() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase PAA_.
                Return DataService.GetSchema("PAA_ImageActivity", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Paa_KeyWordUtilizador() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase PAA_.
                Return DataService.GetSchema("PAA_KeyWordUtilizador", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Paa_Licenca() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase PAA_.
                Return DataService.GetSchema("PAA_Licenca", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Paa_Logo() As SubSonic.TableSchema.Table
            Get
                ' The table prefix is uppercase PAA_.
                Return DataService.GetSchema("PAA_Logo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaExtraBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the PedidoAulaExtra family of nine tables, with plural table names
                ' except Structure.
                Return DataService.GetSchema("PedidoAulaExtraBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaExtraDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaExtraDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaExtraFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaExtraFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaExtraGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaExtraGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaExtraInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaExtraIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaExtraString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaExtraStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaExtraStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("PedidoAulaExtraStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaExtraText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaExtraTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaExtraUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaExtraUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaReagendamentoBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the PedidoAulaReagendamento family of nine tables, with plural table
                ' names except Structure.
                Return DataService.GetSchema("PedidoAulaReagendamentoBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaReagendamentoDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaReagendamentoDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaReagendamentoFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaReagendamentoFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaReagendamentoGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaReagendamentoGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaReagendamentoInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaReagendamentoIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaReagendamentoString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaReagendamentoStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaReagendamentoStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("PedidoAulaReagendamentoStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaReagendamentoText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaReagendamentoTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PedidoAulaReagendamentoUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PedidoAulaReagendamentoUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PermissaoFuncionarioBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the PermissaoFuncionario family of nine tables, with plural table
                ' names except Structure.
                Return DataService.GetSchema("PermissaoFuncionarioBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PermissaoFuncionarioDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PermissaoFuncionarioDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PermissaoFuncionarioFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PermissaoFuncionarioFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PermissaoFuncionarioGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PermissaoFuncionarioGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PermissaoFuncionarioInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PermissaoFuncionarioIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PermissaoFuncionarioString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PermissaoFuncionarioStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PermissaoFuncionarioStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("PermissaoFuncionarioStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PermissaoFuncionarioText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PermissaoFuncionarioTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PermissaoFuncionarioUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PermissaoFuncionarioUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanoAnualBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the PlanoAnual family of nine tables, with plural table names except
                ' Structure.
                Return DataService.GetSchema("PlanoAnualBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanoAnualDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PlanoAnualDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanoAnualFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PlanoAnualFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanoAnualGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PlanoAnualGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanoAnualInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PlanoAnualIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanoAnualString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PlanoAnualStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanoAnualStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("PlanoAnualStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanoAnualText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PlanoAnualTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property PlanoAnualUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("PlanoAnualUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property QRenovacaoResponseBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the QRenovacaoResponse family of nine tables, with plural table
                ' names except Structure.
                Return DataService.GetSchema("QRenovacaoResponseBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property QRenovacaoResponseDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("QRenovacaoResponseDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property QRenovacaoResponseFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("QRenovacaoResponseFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property QRenovacaoResponseGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("QRenovacaoResponseGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property QRenovacaoResponseInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("QRenovacaoResponseIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property QRenovacaoResponseString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("QRenovacaoResponseStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property QRenovacaoResponseStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("QRenovacaoResponseStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property QRenovacaoResponseText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("QRenovacaoResponseTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property QRenovacaoResponseUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("QRenovacaoResponseUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ComportamentoAlunoRegistoDirectorTurma() As SubSonic.TableSchema.Table
            Get
                ' The R_ prefix is dropped from the property only.
                Return DataService.GetSchema("R_ComportamentoAlunoRegistoDirectorTurma", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoDirectorTurma() As SubSonic.TableSchema.Table
            Get
                ' The R_ prefix is dropped from the property only.
                Return DataService.GetSchema("R_RegistoDirectorTurma", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TipoRegisto() As SubSonic.TableSchema.Table
            Get
                ' The R_ prefix is dropped from the property only.
                Return DataService.GetSchema("R_TipoRegisto", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ReceivedStudent() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly.
                Return DataService.GetSchema("ReceivedStudent", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ReferenciaGeradaDocFat() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly.
                Return DataService.GetSchema("ReferenciaGeradaDocFat", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoComunicacaoV1Boolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the RegistoComunicacaoV1 family of nine tables. V1 is part of every
                ' table name.
                Return DataService.GetSchema("RegistoComunicacaoV1Booleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoComunicacaoV1Date() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("RegistoComunicacaoV1Dates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoComunicacaoV1Fractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("RegistoComunicacaoV1Fractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoComunicacaoV1Guid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("RegistoComunicacaoV1Guids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoComunicacaoV1Integer() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("RegistoComunicacaoV1Integers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoComunicacaoV1String() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("RegistoComunicacaoV1Strings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoComunicacaoV1Structure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("RegistoComunicacaoV1Structure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoComunicacaoV1Text() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("RegistoComunicacaoV1Texts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RegistoComunicacaoV1Unique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("RegistoComunicacaoV1Uniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ResponsavelBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Responsavel family of nine tables, which is separate from
                ' DL54_Responsavel.
                Return DataService.GetSchema("ResponsavelBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ResponsavelDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ResponsavelDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ResponsavelFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ResponsavelFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ResponsavelGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ResponsavelGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ResponsavelInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ResponsavelIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ResponsavelString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ResponsavelStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ResponsavelStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("ResponsavelStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ResponsavelText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ResponsavelTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ResponsavelUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("ResponsavelUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SMSEnviado() As SubSonic.TableSchema.Table
            Get
                ' The S_ prefix is dropped. This is separate from S_SumarioSMSEnviado.
                Return DataService.GetSchema("S_SMSEnviado", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SumarioAdenda() As SubSonic.TableSchema.Table
            Get
                ' The S_ prefix is dropped from the property only.
                Return DataService.GetSchema("S_SumarioAdenda", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SumarioAdendaConsultum() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Consultum while the table is S_SumarioAdendaConsulta. The
                ' S_ prefix is dropped as for the other S_ tables.
                Return DataService.GetSchema("S_SumarioAdendaConsulta", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SumarioAdendaLog() As SubSonic.TableSchema.Table
            Get
                ' The S_ prefix is dropped from the property only.
                Return DataService.GetSchema("S_SumarioAdendaLog", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SumarioAdendaMensagem() As SubSonic.TableSchema.Table
            Get
                ' The S_ prefix is dropped from the property only.
                Return DataService.GetSchema("S_SumarioAdendaMensagem", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SumarioAdendaMensagemAnexo() As SubSonic.TableSchema.Table
            Get
                ' The S_ prefix is dropped from the property only.
                Return DataService.GetSchema("S_SumarioAdendaMensagemAnexo", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SumarioSMSEnviado() As SubSonic.TableSchema.Table
            Get
                ' The S_ prefix is dropped from the property only.
                Return DataService.GetSchema("S_SumarioSMSEnviado", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SendedStudent() As SubSonic.TableSchema.Table
            Get
                ' The names match exactly.
                Return DataService.GetSchema("SendedStudent", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property SisoDbIdentity() As SubSonic.TableSchema.Table
            Get
                ' The property is SisoDbIdentity but the table is SisoDbIdentities. The plural
                ' ending differs in spelling, not just by a trailing s.
                Return DataService.GetSchema("SisoDbIdentities", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property StudentResponseBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the StudentResponse family of nine tables, with plural table names
                ' except Structure.
                Return DataService.GetSchema("StudentResponseBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property StudentResponseDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("StudentResponseDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property StudentResponseFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("StudentResponseFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property StudentResponseGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("StudentResponseGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property StudentResponseInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("StudentResponseIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property StudentResponseString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("StudentResponseStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property StudentResponseStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("StudentResponseStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property StudentResponseText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("StudentResponseTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property StudentResponseUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("StudentResponseUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Tmp_D_EncarregadoEducacaov2() As SubSonic.TableSchema.Table
            Get
                ' The table string starts with lowercase tmp_ while the property starts with Tmp_.
                Return DataService.GetSchema("tmp_D_EncarregadoEducacaov2", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Tmp_I_IdentAluno() As SubSonic.TableSchema.Table
            Get
                ' This reads tmp_I_IdentAluno, not I_IdentAluno. Both exist as separate accessors
                ' in this class.
                Return DataService.GetSchema("tmp_I_IdentAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Tmp_I_IdentAluno_DataNascFiliacaoAlterada() As SubSonic.TableSchema.Table
            Get
                ' The property drops the trailing s of Alteradas but keeps the lowercase tmp
                ' prefix as Tmp_. The string keeps the lowercase form.
                Return DataService.GetSchema("tmp_I_IdentAluno_DataNascFiliacaoAlteradas", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Tmp_I_IdentAlunov2() As SubSonic.TableSchema.Table
            Get
                ' This reads tmp_I_IdentAlunov2, which is separate from both I_IdentAluno and
                ' tmp_I_IdentAluno.
                Return DataService.GetSchema("tmp_I_IdentAlunov2", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TurmaBoolean() As SubSonic.TableSchema.Table
            Get
                ' This starts the Turma family of nine tables, with plural table names except
                ' Structure.
                Return DataService.GetSchema("TurmaBooleans", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TurmaDate() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("TurmaDates", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TurmaFractal() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("TurmaFractals", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TurmaGuid() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("TurmaGuids", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TurmaInteger() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("TurmaIntegers", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TurmaString() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("TurmaStrings", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TurmaStructure() As SubSonic.TableSchema.Table
            Get
                ' Structure keeps no trailing s in the table name.
                Return DataService.GetSchema("TurmaStructure", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TurmaText() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("TurmaTexts", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property TurmaUnique() As SubSonic.TableSchema.Table
            Get
                ' The table is plural while the property is singular.
                Return DataService.GetSchema("TurmaUniques", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property ChangePasswordToken() As SubSonic.TableSchema.Table
            Get
                ' The U_ prefix is dropped from the property only.
                Return DataService.GetSchema("U_ChangePasswordToken", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property Parentesco() As SubSonic.TableSchema.Table
            Get
                ' The U_ prefix is dropped from the property only.
                Return DataService.GetSchema("U_Parentesco", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property RelacaoUtilizadorExternoAluno() As SubSonic.TableSchema.Table
            Get
                ' The U_ prefix is dropped from the property only.
                Return DataService.GetSchema("U_RelacaoUtilizadorExternoAluno", "SubSonicProviderIdentificacao")
            End Get
        End Property

        '''<summary>
        '''Returns a TableSchema.Table object based on its name
        '''</summary>
        Public Shared ReadOnly Property UtilizadorExterno() As SubSonic.TableSchema.Table
            Get
                ' The U_ prefix is dropped from the property only.
                Return DataService.GetSchema("U_UtilizadorExterno", "SubSonicProviderIdentificacao")
            End Get
        End Property

    End Class

End Namespace
