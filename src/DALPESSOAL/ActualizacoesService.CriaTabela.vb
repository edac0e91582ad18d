Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALPESSOAL
Partial Friend Class ActualizacoesService

    ''' <summary>
    ''' Creates one table of the Pessoal database by name, and for reference tables also inserts
    ''' their starting rows. It can be called any number of times, because a table that already
    ''' exists is left untouched. For the same reason this routine never adds, drops or changes a
    ''' column of an existing table, so a change to a CREATE statement below reaches only databases
    ''' where the table is still missing. A name with no matching Case does nothing and logs
    ''' nothing. Every failure is caught below and written to the error log instead of being thrown,
    ''' so the caller cannot tell from the call alone whether the table now exists.
    ''' </summary>
    Private Sub CriaTabela(NomeTabela As String)
        ' The Try also covers VerificaExisteTabela. A failed existence check is therefore logged
        ' the same way, and nothing is created.
        Try
            ' Verifica se a tabela existe
            If VerificaExisteTabela(NomeTabela) Then Exit Sub

            'Declaracao da variavel com o SQL
            Dim sql As String

            ' Each Case runs only when NomeTabela equals its label, so the name put into the SQL
            ' is always that literal. A new table needs its own Case whose label is exactly the
            ' table name. The match follows the Option Compare setting, which is Binary unless set
            ' otherwise. Under Binary it is case-sensitive, so "vencimentos" would match nothing
            ' and create nothing.
            Select Case NomeTabela

                ' FK_Pessoal, FK_Desconto and FK_TaxaSS are the only links, and no unique
                ' constraint covers FK_Pessoal with FK_Desconto, so one person can hold the same
                ' discount in several rows. ADSEObrigatoria is a nullable BIT with three states,
                ' 1, 0 and NULL, and every reader has to decide how NULL counts. NumBeneficiario
                ' is text, so leading zeros are kept.
                Case "PessoalDescontos"
                    ' Every table below has an INT IDENTITY primary key, which with no arguments
                    ' starts at 1 and steps by 1, plus the CreatedOn, CreatedBy, ModifiedOn and
                    ' ModifiedBy audit columns. Columns named FK_ are plain INT NULL with no
                    ' FOREIGN KEY constraint, so the database does not check that the referenced
                    ' row exists or remove dependent rows. Only the GestaoDocumental tables
                    ' declare foreign keys. Tables in this first group allow 50 characters in
                    ' CreatedBy and ModifiedBy, where most payroll tables below allow 255.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PessoalDescontos INT IDENTITY PRIMARY KEY, FK_Pessoal INT NULL, FK_Desconto INT NULL, NumBeneficiario VARCHAR(50) NULL, FK_TaxaSS INT NULL, ADSEObrigatoria BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ' Every Case uses the Pessoal provider, so all of these tables are created in
                    ' that one database.
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Each dependant is one row under FK_Pessoal. Sexo is free text up to 50
                ' characters with no CHECK constraint, so any value is accepted. DataNascimento is
                ' a DATETIME, so comparing it with a date alone matches only when the stored time
                ' is midnight.
                Case "PessoalDescendentes"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PessoalDescendentes INT IDENTITY PRIMARY KEY, FK_Pessoal INT NULL, NomeDescendente VARCHAR(255) NULL, Sexo VARCHAR(50) NULL, DataNascimento DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


                ' The three GestaoDocumental tables differ from the rest. Their identifiers are
                ' bracketed, some columns are NOT NULL, and none of them has CreatedOn, CreatedBy,
                ' ModifiedOn or ModifiedBy columns, so no audit values can be stored for their
                ' rows.
                Case "GestaoDocumental_Categorias"
                    ' Categories form a tree through a foreign key to this same table.
                    ' CategoriaMae_Fk_Categoria allows NULL, and a NULL marks a category with no
                    ' parent. A parent that still has children cannot be deleted while the
                    ' constraint stands. Constraint names must be unique within a schema, so these
                    ' names cannot be reused on another table. The REFERENCES target names no
                    ' schema, so it resolves through the default schema of the connecting user.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] ([Pk_Categoria] INT IDENTITY PRIMARY KEY, [Designacao] varchar(100) NOT NULL, [CategoriaMae_Fk_Categoria] INT, CONSTRAINT [FK_Categorias_CategoriaMae_Fk_Categoria_Categorias_Pk_Categoria] FOREIGN KEY ([CategoriaMae_Fk_Categoria]) REFERENCES [GestaoDocumental_Categorias] ([Pk_Categoria])) "

                    ' The self-reference is declared in the same CREATE, so SQL Server resolves it
                    ' against this table alone and no other table has to exist first. Nothing in
                    ' the table stops an UPDATE from making a category its own ancestor, so code
                    ' that walks the tree cannot count on the chain ending.
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


                ' Numero is INT NOT NULL with no unique constraint, so two documents may share a
                ' number. None of the data columns accepts NULL, so every insert must supply
                ' Titulo, Emissor, Data and Url as well as the category. Url allows 200
                ' characters, and under default settings a longer value makes the insert fail.
                Case "GestaoDocumental_Documentos"
                    ' The FOREIGN KEY needs GestaoDocumental_Categorias to exist already. Asking
                    ' for GestaoDocumental_Documentos first makes the CREATE fail, and only an
                    ' error log entry remains. With the constraint in place, every document needs
                    ' an existing Fk_Categoria, because the column is NOT NULL. A category that
                    ' still has documents cannot be deleted, because no ON DELETE action is
                    ' declared.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] ([Pk_Documento] INT IDENTITY PRIMARY KEY, [Fk_Categoria] INT NOT NULL, [Numero] INT NOT NULL, [Titulo] varchar(100) NOT NULL, [Emissor] varchar(100) NOT NULL, [Data] datetime NOT NULL, [Url] varchar(200) NOT NULL, CONSTRAINT [FK_Documentos_Fk_Categoria_Categorias_Pk_Categoria] FOREIGN KEY ([Fk_Categoria]) REFERENCES [GestaoDocumental_Categorias] ([Pk_Categoria]))"

                    ' If Categorias is missing, this CREATE fails, the error is logged and the
                    ' table stays absent. A later call made after Categorias exists passes the
                    ' existence check and creates it then.
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Titulo, Emissor, Data and Url have the same types and lengths as in
                ' GestaoDocumental_Documentos. Numero and Fk_Categoria have no counterpart here,
                ' and the only link to a person is the NifDestinatario number.
                Case "GestaoDocumental_DocumentosPrivados"
                    ' Unlike GestaoDocumental_Documentos, this table has no category column and no
                    ' foreign key. NifDestinatario is INT NOT NULL. It holds whole numbers up to
                    ' 2,147,483,647, and leading zeros are not kept.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] ([Pk_DocumentoPrivado] INT IDENTITY PRIMARY KEY, [Titulo] varchar(100) NOT NULL, [Emissor] varchar(100) NOT NULL, [Data] datetime NOT NULL, [Url] varchar(200) NOT NULL, [NifDestinatario] INT NOT NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


                ' The five nullable BIT flags share one FK_Falta, and none is derived from
                ' another, so Antig30Mais and AntigTotal, or Prog30Mais and ProgTotal, can both be
                ' set on one row. No unique constraint covers FK_Falta, so the table can hold more
                ' than one row for the same absence type.
                Case "FaltasDescontaTempoServico"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (Pk_FaltaDescontaTempoServico INT IDENTITY PRIMARY KEY, FK_Falta INT NULL, Antig30Mais BIT NULL, AntigTotal BIT NULL, Prog30Mais BIT NULL, ProgTotal BIT NULL, AposentTotal BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    ' The seeding call sits after ExecuteSQL in the same Case, so it runs only on
                    ' the call that created the table; every later call leaves at the existence
                    ' check. If ExecuteSQL throws, the seeding is skipped. If the seeding fails
                    ' after the table was created, the failure is logged, and no later call of
                    ' this routine will seed again, because the table now exists. The same holds
                    ' for every CriaRegistos call below.
                    CriaRegistosTabelaFaltasDescontaTempoServico()

                ' Dias and Tempos count absence in two units side by side, and DescontarDias and
                ' DescontarTempos hold the part to deduct. All four are INT, so fractions cannot
                ' be stored, and no CHECK keeps the deducted part within the counted amount.
                Case "PessoalTempoServicoFaltas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PessoalTempoServicoFaltas INT IDENTITY PRIMARY KEY, FK_PessoalTempoServico INT NULL, FK_Falta INT NULL, Dias INT NULL, Tempos INT NULL, DescontarDias INT NULL, DescontarTempos INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Each row ties one FK_FaltaFuncionario to both an FK_PessoalTempoServico and a
                ' row of PessoalTempoServicoFaltas. Both parent ids are stored, and nothing in the
                ' schema checks that the PessoalTempoServicoFaltas row belongs to the same
                ' FK_PessoalTempoServico.
                Case "PessoalTempoServicoFaltasDiscriminacao"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PessoalTempoServicoFaltasDiscriminacao INT IDENTITY PRIMARY KEY, FK_PessoalTempoServico INT NULL, FK_PessoalTempoServicoFaltas INT NULL, FK_FaltaFuncionario INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' AnoCivil is INT, while AnoLectivo is text up to 50 characters, so a search on
                ' AnoLectivo matches only the exact text stored, under the column's collation. No
                ' unique constraint covers AnoCivil, AnoLectivo and Docente, so one year can have
                ' duplicate rows.
                Case "TabelaAvaliacaoDesempenho"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_TabelaAvaliacaoDesempenho INT IDENTITY PRIMARY KEY, AnoCivil INT NULL, AnoLectivo VARCHAR(50) NULL, Docente BIT NULL, Nota VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosTabelaAvaliacaoDesempenho()

                ' FK_ComunicacaoFalta is the only link. Each of the seven BITs is independent and
                ' nullable, so a row with all seven NULL is stored as readily as a row with all
                ' seven set.
                Case "ComunicacaoFaltasDocentesTempos"
                    ' There are exactly seven BIT slots, Falta1Tempo to Falta7Tempo. An eighth
                    ' would need a new column, and because this routine never alters existing
                    ' tables, databases that already have this table would not get it.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_ComunicacaoFaltasDocentesTempos INT IDENTITY PRIMARY KEY, FK_ComunicacaoFalta INT NULL, Falta1Tempo BIT NULL, Falta2Tempo BIT NULL, Falta3Tempo BIT NULL, Falta4Tempo BIT NULL, Falta5Tempo BIT NULL, Falta6Tempo BIT NULL, Falta7Tempo BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosTabelaComunicacaoFaltasDocentesTempos()

                ' Escalao is VARCHAR(10), the same length as NomeEscalao in
                ' TabelaSubsidioFamiliar, so a bracket name copied from there always fits.
                ' RendimentoAgregado and RendimentoEscalao are FLOAT, an approximate binary type,
                ' so a value such as 0.1 is stored as the nearest binary number and exact equality
                ' tests on sums can fail.
                Case "PessoalSubsidioFamiliar"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PessoalSubsidioFamiliar INT IDENTITY PRIMARY KEY, FK_Pessoal INT NULL, AnoCivil INT NULL, RendimentoAgregado FLOAT NULL, RendimentoEscalao FLOAT NULL, Escalao VARCHAR(10) NULL, RegimeMonoparental BIT NULL, Gravidez BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "TabelaSubsidioFamiliar"
                    ' Each row gives a LimiteInferior and LimiteSuperior bracket for one AnoCivil.
                    ' Nothing here stops two brackets of the same year from overlapping, so the
                    ' seeding routine and later edits must keep them apart.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_TabelaSubsidioFamiliar INT IDENTITY PRIMARY KEY, AnoCivil INT NULL, NomeEscalao VARCHAR(10) NULL, LimiteInferior FLOAT NULL, LimiteSuperior FLOAT NULL, Ate12Meses FLOAT NULL, Maior12Meses FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosTabelaSubsidioFamiliar()

                ' The key column is PK_PessoalCargo, singular, while the table is PessoalCargos,
                ' so queries must use that exact name. DataTermo may be NULL, and nothing keeps it
                ' later than DataInicio. HorasCargo and ReducaoCL are FLOAT, so fractional hours
                ' can be stored.
                Case "PessoalCargos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PessoalCargo INT IDENTITY PRIMARY KEY, FK_Pessoal INT NULL, FK_Cargo INT NULL, AnoCivil INT NULL, AnoLectivo VARCHAR(50) NULL, DataInicio DATETIME NULL, DataTermo DATETIME NULL, HorasCargo FLOAT NULL, ReducaoCL FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosPessoalCargos()

                ' The ten BIT flags form two groups of five, RC_ and RSS_, that differ only in the
                ' fourth flag: RC_CGA in the first group and RSS_SS in the second. Unlike
                ' FaltasDescontaTempoServico, rows carry FK_Escola, so the settings for one
                ' FK_Falta can differ from school to school.
                Case "FaltasDescontaVencimento"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (Pk_FaltaDescontaVencimento INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_Falta INT NULL, RC_SubRef BIT NULL, RC_Vencimento BIT NULL, RC_Injustificada BIT NULL, RC_CGA BIT NULL, RC_ADSE BIT NULL, RSS_SubRef BIT NULL, RSS_Vencimento BIT NULL, RSS_Injustificada BIT NULL, RSS_SS BIT NULL, RSS_ADSE BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosTabelaFaltasDescontaVencimento()

                ' CodigoInterno has no unique constraint, so two rubrics can share a code. Docente
                ' and Retroactivo are nullable BITs, and TipoAbono is a bare INT whose values the
                ' table does not limit.
                Case "TabelaRubricas"
                    ' TabelaRubricas has no FK_Escola, so one set of rows serves every school.
                    ' RubricasDescontaDescontos, FolhasVencimentosDescricaoRubricas,
                    ' RequisicaoFundosRubricas and PlanoAplicacaoVerbasRubricas all point into it
                    ' by FK_Rubrica.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (Pk_TabelaRubrica INT IDENTITY PRIMARY KEY, CodigoInterno VARCHAR(50) NULL, Docente BIT NULL, ClassificacaoEconomica VARCHAR(50) NULL, Designacao VARCHAR(255) NULL, Retroactivo BIT NULL, Entidade BIT NULL, TipoAbono INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosTabelaRubricas()


                ' Unlike TabelaRubricas, each row carries FK_Escola, so the four flags IRS, CGA,
                ' SegSocial and ADSE can be set per school for the same FK_Rubrica. There is no
                ' unique constraint, so two rows for one school and rubric can exist side by side.
                Case "RubricasDescontaDescontos"
                    ' FK_Escola and FK_Rubrica are unconstrained, so the seeded rows are not
                    ' checked against TabelaRubricas. The table is seeded whether or not
                    ' TabelaRubricas exists yet.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (Pk_RubricaDescontaDesconto INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_Rubrica INT NULL, IRS BIT NULL, CGA BIT NULL, SegSocial BIT NULL, ADSE BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosTabelaRubricasDescontaDescontos()

                ' Each row holds values for one FK_Escola and AnoCivil, and nothing enforces one
                ' row per pair. The eight Coef_ columns cover every combination of three choices,
                ' D or ND, 1 or 2 and Diurno or Noct: 2 × 2 × 2 = 8. A new combination would need
                ' a new column.
                Case "TabelaDadosGeraisVencimentos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (Pk_TabelaDadosGeraisVencimento INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoCivil INT NULL, SubsidioRefeicao FLOAT NULL, Indice100Docentes FLOAT NULL, Indice100NDocentes FLOAT NULL, Indice100HorasExtras FLOAT NULL, ValorAbonoFalhas FLOAT NULL, Coef_D_1Diurno FLOAT NULL, Coef_D_2Diurno FLOAT NULL, Coef_D_1Noct FLOAT NULL, Coef_D_2Noct FLOAT NULL, Coef_ND_1Diurno FLOAT NULL, Coef_ND_2Diurno FLOAT NULL, Coef_ND_1Noct FLOAT NULL, Coef_ND_2Noct FLOAT NULL, HorarioDocente FLOAT NULL, FamiliasMonoparentais FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosTabelaDadosGeraisVencimentos()


                ' Rows have the same LimiteInferior and LimiteSuperior shape as
                ' TabelaSubsidioFamiliar but also carry FK_Escola, so each school and year has its
                ' own set. Nothing keeps the lower limit below the upper one or stops brackets
                ' from overlapping, and Valor is FLOAT.
                Case "TabelaBonificacoesDeficiencia"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (Pk_TabelaBonificacaoDeficiencia INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoCivil INT NULL, LimiteInferior FLOAT NULL, LimiteSuperior FLOAT NULL, Descricao VARCHAR(255) NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosTabelaBonificacoesDeficiencia()


                Case "VencimentosAnoMesActivo"
                    ' No unique constraint covers FK_Escola, AnoCivil and Mes. Any need for only
                    ' one row per such combination must be met by the code that writes this table.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoAnoMesActivo INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoCivil INT NULL, Mes INT NULL, MesAdicional BIT NULL, Activo BIT NULL, Bloqueado BIT NULL, DiasUteis INT NULL, Indice100AnteriorD INT NULL, Indice100ActualD INT NULL, MesesRetroactivoD INT NULL, Indice100AnteriorND INT NULL, Indice100ActualND INT NULL, MesesRetroactivoND INT NULL, SubRefeicaoAnterior FLOAT NULL, SubRefeicaoActual FLOAT NULL, SubRefeicaoMeses INT NULL, TaxaADSEAnterior FLOAT NULL, TaxaADSEActual FLOAT NULL, TaxaADSEMeses INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ' Mes is a plain INT, so values outside 1 to 12 are accepted. The Indice100
                    ' columns are INT here, while TabelaDadosGeraisVencimentos keeps
                    ' Indice100Docentes and Indice100NDocentes as FLOAT, so a fractional value
                    ' cannot be carried into this table as it is.
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Many tables that follow point back here through FK_Vencimento, with no
                ' constraint. Nome and Vinculo are stored as text next to FK_Pessoal and
                ' FK_Vinculo, and nothing keeps them in step with their sources. Observacoes is
                ' TEXT, which SQL Server cannot compare with = or use in ORDER BY or GROUP BY.
                Case "Vencimentos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_Vencimento INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_Pessoal INT NULL, Ano INT NULL, Mes INT NULL, Nome VARCHAR(255) NULL, FK_Vinculo INT NULL, Vinculo VARCHAR(255) NULL, Indice VARCHAR(50) NULL, Actividade INT NULL, HorarioSemanal FLOAT NULL, HorarioCompleto FLOAT NULL, VencimentoBase FLOAT NULL, VencimentoHorario FLOAT NULL, TotalAbonos FLOAT NULL, TotalDescontos FLOAT NULL, TotalReceber FLOAT NULL, Observacoes TEXT NULL, TipoProcessamento VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Each row pairs one FK_Abono with a Valor under one FK_Vencimento. TotalAbonos in
                ' Vencimentos is a separate stored column and is not computed from these rows. For
                ' example, lines of 100.0 and 25.5 leave TotalAbonos as it was until something
                ' writes 125.5 to it.
                Case "VencimentosAbonos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoAbono INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_Abono INT NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' This table has the same shape as VencimentosAbonos, with FK_Desconto in place of
                ' FK_Abono. TotalDescontos in Vencimentos is likewise a stored column that nothing
                ' recomputes from these rows.
                Case "VencimentosDescontos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoDesconto INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_Desconto INT NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosApagados"
                    ' A row here copies the totals of a removed Vencimentos row and keeps its
                    ' FK_Vencimento. No foreign key is declared, so that id can point to a row
                    ' that no longer exists.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoApagado INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_Vencimento INT NULL, FK_Pessoal INT NULL, Ano INT NULL, Mes INT NULL, TotalAbonos FLOAT NULL, TotalDescontos FLOAT NULL, TotalReceber FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


                ' The columns fall into groups by prefix or suffix: the base group from DiasUteis
                ' to ValorTotalFaltas, the DiasR and ValorR pair, the Actua group and the
                ' RAnosAnteriores pair. Every count is INT and every amount is FLOAT, so
                ' DiasFaltas cannot hold half a day, while ValorPorDiaFalta can hold any fraction.
                Case "VencimentosSubsidioRefeicao"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoSubsidioRefeicao INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, DiasUteis INT NULL, ValorTotalDias FLOAT NULL, DiasFaltas INT NULL, ValorPorDiaFalta FLOAT NULL, ValorTotalFaltas FLOAT NULL, DiasR INT NULL, ValorR FLOAT NULL, ActuaValorActual FLOAT NULL, ActuaValorAnterior FLOAT NULL, ActuaDiferenca FLOAT NULL, ActuaDias INT NULL, ActuaTotal FLOAT NULL, DiasRAnosAnteriores INT NULL, ValorRAnosAnteriores FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' The columns split into an F half and an N half of eleven each: five base
                ' columns, a DuoDecimosR, DiasR and TotalR triple, and an RAnterior triple. A new
                ' field needs two columns, one for each half. The DuoDecimos counts are INT and
                ' hold whole numbers only.
                Case "VencimentosSubFeriasNatal"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoSubFeriasNatal INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, DuoDecimosF INT NULL, DiasF INT NULL, TotalF FLOAT NULL, AlteracoesObrigF FLOAT NULL, AlteracoesFacultF FLOAT NULL, DuoDecimosRF INT NULL, DiasRF INT NULL, TotalRF FLOAT NULL, DuoDecimosRAnteriorF INT NULL, DiasRAnteriorF INT NULL, TotalRAnteriorF FLOAT NULL, DuoDecimosN INT NULL, DiasN INT NULL, TotalN FLOAT NULL, AlteracoesObrigN FLOAT NULL, AlteracoesFacultN FLOAT NULL, DuoDecimosRN INT NULL, DiasRN INT NULL, TotalRN FLOAT NULL, DuoDecimosRAnteriorN INT NULL, DiasRAnteriorN INT NULL, TotalRAnteriorN FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' There is a base set of eleven columns and a copy of it with an R suffix. Each
                ' set has Meses, Dias, Tempos and Total, then PerdaVenc Dias, Tempos and Total,
                ' then RecupVenc Dias, Tempos, Percentagem and Total. RecupVencPercentagem is
                ' FLOAT, and nothing in the table fixes whether it holds a fraction or a value on
                ' a 0 to 100 scale.
                Case "VencimentosDoenca"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoDoenca INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, Meses INT NULL, Dias INT NULL, Tempos INT NULL, Total FLOAT NULL, PerdaVencDias INT NULL, PerdaVencTempos INT NULL, PerdaVencTotal FLOAT NULL, RecupVencDias INT NULL, RecupVencTempos INT NULL, RecupVencPercentagem FLOAT NULL, RecupVencTotal FLOAT NULL, MesesR INT NULL, DiasR INT NULL, TemposR INT NULL, TotalR FLOAT NULL, PerdaVencDiasR INT NULL, PerdaVencTemposR INT NULL, PerdaVencTotalR FLOAT NULL, RecupVencDiasR INT NULL, RecupVencTemposR INT NULL, RecupVencPercentagemR FLOAT NULL, RecupVencTotalR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Each count column, such as NumFilhosMenorUmAno, has a matching Valor column, but
                ' the table does not derive one from the other. EscalaoAbono is INT here, while
                ' PessoalSubsidioFamiliar keeps Escalao as VARCHAR(10), so moving a bracket
                ' between the two needs a conversion.
                Case "VencimentosSubsidioFamiliar"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoSubsidioFamiliar INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, EscalaoAbono INT NULL, ValorGravidez FLOAT NULL, NumFilhosMenorUmAno INT NULL, ValorFilhosMenorUmAno FLOAT NULL, NumFilhosMaiorUmAno INT NULL, ValorFilhosMaiorUmAno FLOAT NULL, NumFilhosDeficientes INT NULL, ValorFilhosDef FLOAT NULL, ValorRegimeMonoparental FLOAT NULL, MontanteAdicional FLOAT NULL, ValorBolsas FLOAT NULL, RetroactivosAno FLOAT NULL, RetroactivosAnosAnteriores FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


                ' Four rate groups, 1D, 2D, 1N and 2N, each have a Coef, Horas and Valor column.
                ' With ValorFixo that makes 13 columns, and the R suffix repeats all 13, for 26 in
                ' total. The Coef values are stored in each row, separate from the Coef_ columns
                ' of TabelaDadosGeraisVencimentos, so a later change there does not alter rows
                ' already saved.
                Case "VencimentosHorasExtraordinarias"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoHoraExtraordinaria INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorFixo FLOAT NULL, Coef1D FLOAT NULL, Horas1D FLOAT NULL, Valor1D FLOAT NULL, Coef2D FLOAT NULL, Horas2D FLOAT NULL, Valor2D FLOAT NULL, Coef1N FLOAT NULL, Horas1N FLOAT NULL, Valor1N FLOAT NULL, Coef2N FLOAT NULL, Horas2N FLOAT NULL, Valor2N FLOAT NULL, ValorFixoR FLOAT NULL, Coef1DR FLOAT NULL, Horas1DR FLOAT NULL, Valor1DR FLOAT NULL, Coef2DR FLOAT NULL, Horas2DR FLOAT NULL, Valor2DR FLOAT NULL, Coef1NR FLOAT NULL, Horas1NR FLOAT NULL, Valor1NR FLOAT NULL, Coef2NR FLOAT NULL, Horas2NR FLOAT NULL, Valor2NR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


                ' This is the first of eight tables with the same shape, FK_Vencimento plus
                ' ValorFixo and ValorFixoR. The eight are VencimentosAbonoFalhas,
                ' VencimentosTrabalhoNocturno, VencimentosPremioDesempenho,
                ' VencimentosOutrosAbonos, VencimentosBolsaEstudo,
                ' VencimentosPrestacoesFamiliares, VencimentosOutrasPensoes and
                ' VencimentosEmpregoInsercao. A change to that shape has to be made in each of the
                ' eight statements.
                Case "VencimentosAbonoFalhas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoAbonoFalhas INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosTrabalhoNocturno"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoTrabalhoNocturno INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' This table adds day counts to the ValorFixo pair: Dias goes with ValorFixo and
                ' DiasR with ValorFixoR, and both counts are INT. No column here refers to
                ' D_MotivoCessacaoFuncao.
                Case "VencimentosCessacaoFuncoes"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoCessacaoFuncao INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, Dias INT NULL, ValorFixo FLOAT NULL, DiasR INT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosPremioDesempenho"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoPremioDesempenho INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosOutrosAbonos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoOutroAbono INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosBolsaEstudo"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoBolsaEstudo INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosPrestacoesFamiliares"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoPrestacaoFamiliar INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosOutrasPensoes"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoOutraPensao INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Besides the ValorFixo pair, each row carries FK_TipoGratificacao and a Valor.
                ' VencimentosSuplementos has the same layout with FK_TipoSuplemento. Both ids
                ' point into the single TiposGratificacoesSuplementos table, so one type row can
                ' be referenced from either table.
                Case "VencimentosGratificacoes"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoGratificacao INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_TipoGratificacao INT NULL, Valor FLOAT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosSuplementos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoSuplemento INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_TipoSuplemento INT NULL, Valor FLOAT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' One list serves both the gratificacoes and the suplementos tables. No column
                ' marks which kind a row is, so Letra and Descricao are the only fields that tell
                ' entries apart, and Letra has no unique constraint.
                Case "TiposGratificacoesSuplementos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_TipoGratificacaoSuplemento INT IDENTITY PRIMARY KEY, Letra VARCHAR(50) NULL, Descricao VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    ' On a newly created table the seed rows receive identity values from 1
                    ' upward, in insertion order. FK_TipoGratificacao in VencimentosGratificacoes
                    ' and FK_TipoSuplemento in VencimentosSuplementos hold such ids, with no
                    ' constraint behind them.
                    CriaRegistosTiposGratificacoesSuplementos()

                ' MesInicio is an INT with no range check. The monthly and daily breakdowns are in
                ' VencimentosParentalidadeMeses and VencimentosParentalidadeDias, both linked by
                ' FK_VencimentoParentalidade. VencimentosParentalidadeFaltas links by
                ' FK_Vencimento instead.
                Case "VencimentosParentalidade"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoParentalidade INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, MesInicio INT NULL, ValorTotalMeses FLOAT NULL, ValorSubsidio FLOAT NULL, TotalDias INT NULL, TotalValorIliquido FLOAT NULL, RetroactivoAno FLOAT NULL, RetroactivoAnosAnteriores FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosParentalidadeMeses"
                    ' FK_VencimentoDoMes is a second link into Vencimentos, separate from the
                    ' FK_VencimentoParentalidade parent link. Neither link is checked by a
                    ' constraint.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoParentalidadeMeses INT IDENTITY PRIMARY KEY, FK_VencimentoParentalidade INT NULL, Mes INT NULL, NomeMes VARCHAR(50) NULL, FK_VencimentoDoMes INT NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Tipo is a bare INT with no range check, and TaxaSubsidio is a FLOAT with no
                ' fixed scale. ValorBruto, ValorVencimento and ValorIliquido are stored
                ' separately, so nothing recomputes ValorIliquido when a rate or a day count
                ' changes.
                Case "VencimentosParentalidadeDias"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoParentalidadeDias INT IDENTITY PRIMARY KEY, FK_VencimentoParentalidade INT NULL, Tipo INT NULL, Dias INT NULL, ValorBruto FLOAT NULL, ValorVencimento FLOAT NULL, TaxaSubsidio FLOAT NULL, ValorIliquido FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosEmpregoInsercao"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoEmpregoInsercao INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorFixo FLOAT NULL, ValorFixoR FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' ValorTotal is stored next to NumeroHoras and ValorHora instead of being
                ' computed. For example, 10 hours at 5.5 gives 55.0 only if the writer stores
                ' 55.0. The retroactive column here is RetroactivoAnosAntriores, while
                ' VencimentosParentalidade uses RetroactivoAnosAnteriores, so queries must use
                ' each table's own name.
                Case "VencimentosPessoalLimpeza"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoPessoalLimpeza INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, NumeroHoras FLOAT NULL, ValorHora FLOAT NULL, ValorTotal FLOAT NULL, RetroactivoAno FLOAT NULL, RetroactivoAnosAntriores FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Besides the month figures, two retroactive groups are kept, each with a
                ' DataEfeito, a count, a unit value and a total: DataEfeitoMesesR, NumeroMesesR,
                ' ValorMesR and TotalMesesR for months, and the matching DiasR set for days.
                ' VencimentosBaseTipoFaltas and VencimentosBaseRetroactivos hang off this table
                ' through FK_VencimentoBase, not off Vencimentos.
                Case "VencimentosBase"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoBase INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, Vencimento FLOAT NULL, AlteracoesObrigatorias FLOAT NULL, AlteracoesFacultativas FLOAT NULL, TotalVencAlteracoes FLOAT NULL, TotalDescFaltas FLOAT NULL, ValorProcessar FLOAT NULL, TosybeNiaactivoVenc FLOAT NULL, TosybeNiaactivoIRS FLOAT NULL, DataEfeitoMesesR DATETIME NULL, NumeroMesesR INT NULL, ValorMesR FLOAT NULL, TotalMesesR FLOAT NULL, DataEfeitoDiasR DATETIME NULL, NumeroDiasR INT NULL, ValorDiasR FLOAT NULL, TotalDiasR FLOAT NULL, TosybeNiaactivoAnosAnteriores FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Tipo is the INT that a query can group on, while Descricao is free text, and
                ' nothing makes it the same for rows that share a Tipo.
                Case "VencimentosBaseTipoFaltas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoBaseTipoFalta INT IDENTITY PRIMARY KEY, FK_VencimentoBase INT NULL, Tipo INT NULL, Descricao VARCHAR(255) NULL, Dias INT NULL, Tempos INT NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Each row is one Mes line with separate groups of Indice, MesesR, DiasR, Horas
                ' and Horario, and IRS columns. IndiceAnterior and IndiceActual are INT, while
                ' Vencimentos keeps Indice as VARCHAR(50), so moving a value across needs a
                ' conversion, which fails on non-numeric text. SinalPositivo is a nullable BIT, so
                ' a row can have no sign at all.
                Case "VencimentosBaseRetroactivos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoBaseRetroactivo INT IDENTITY PRIMARY KEY, FK_VencimentoBase INT NULL, Mes INT NULL, VencimentoMes FLOAT NULL, SinalPositivo BIT NULL, ValorFixo FLOAT NULL, IndiceAnterior INT NULL, ValorIndiceAnterior FLOAT NULL, IndiceActual INT NULL, ValorIndiceActual FLOAT NULL, DiferencaIndices FLOAT NULL, MesesR INT NULL, DataMeses DATETIME NULL, ValorMesesR FLOAT NULL, DiasR INT NULL, DataDias DATETIME NULL, ValorDiasR FLOAT NULL, HorasAnteriores FLOAT NULL, HorarioAnterior FLOAT NULL, ValorHorasAnterior FLOAT NULL, HorasActual FLOAT NULL, HorarioActual FLOAT NULL, ValorHorasActual FLOAT NULL, DiasHorario INT NULL, DataEfeitoHorario DATETIME NULL, DiferencaHorario FLOAT NULL, TotalAlteracaoHorario FLOAT NULL, TosybeNiaactivoMes FLOAT NULL, IRSDescontado FLOAT NULL, IRSADescontar FLOAT NULL, IRSDiferenca FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Each row keeps the same six fields of a Vencimentos row twice, once as an
                ' Anterior set and once as an Actual set. ObservacoesAnterior and
                ' ObservacoesActual are TEXT, so SQL cannot find a change between them by
                ' comparing the two with =.
                Case "VencimentosAlteracoes"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoAlteracao INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_Pessoal INT NULL, Ano INT NULL, Mes INT NULL, VencimentoBaseAnterior FLOAT NULL, VencimentoHorarioAnterior FLOAT NULL, TotalAbonosAnterior FLOAT NULL, TotalDescontosAnterior FLOAT NULL, TotalReceberAnterior FLOAT NULL, ObservacoesAnterior TEXT NULL, VencimentoBaseActual FLOAT NULL, VencimentoHorarioActual FLOAT NULL, TotalAbonosActual FLOAT NULL, TotalDescontosActual FLOAT NULL, TotalReceberActual FLOAT NULL, ObservacoesActual TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' There are two triples of ValorTributavel, TaxaAplicada and Desconto, one with
                ' the CorrenteAno suffix and one with AnosAnteriores. TaxaAplicada is a FLOAT with
                ' no fixed scale, so both 11.5 and 0.115 are accepted, and readers must know which
                ' form is written.
                Case "VencimentosDescontosIRS"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoDescontoIRS INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorTributavelCorrenteAno FLOAT NULL, TaxaAplicadaCorrenteAno FLOAT NULL, DescontoCorrenteAno FLOAT NULL, ValorTributavelAnosAnteriores FLOAT NULL, TaxaAplicadaAnosAnteriores FLOAT NULL, DescontoAnosAnteriores FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' AnoMesReferencia, SinalDias, TipoRemuneracao and SinalRemun are text up to 50
                ' characters, so a sign or a period is stored as whatever string the writer
                ' produced and sorts as a string. NumeroDias is FLOAT and can hold part of a day.
                Case "VencimentosDescontosSegSocial"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoDescontoSegSocial INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, AnoMesReferencia VARCHAR(50) NULL, NumeroDias FLOAT NULL, SinalDias VARCHAR(50) NULL, TipoRemuneracao VARCHAR(50) NULL, ValorAbono FLOAT NULL, SinalRemun VARCHAR(50) NULL, TaxaAplicada FLOAT NULL, ValorDesconto FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Codigo is VARCHAR(50) with no unique constraint. VencimentosDescontosCGA refers
                ' to these rows by id through FK_CodigoSituacaoCGA, while FicheiroCGAValores
                ' stores a CodigoSituacao string of the same length, so the two tables link to the
                ' codes in different ways.
                Case "CodigosSituacaoCGA"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_CodigoSituacaoCGA INT IDENTITY PRIMARY KEY, Codigo VARCHAR(50) NULL, Designacao VARCHAR(255) NULL, Tipo VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosCodigosSituacaoCGA()

                ' NumeroPrestacao and TotalPrestacoes are plain INTs, and nothing keeps the first
                ' between 1 and the second. CodigoMovimento is a bare INT, and CodigoRegisto is
                ' free text up to 50 characters.
                Case "VencimentosDescontosCGA"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoDescontoCGA INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_CodigoSituacaoCGA INT NULL, CodigoMovimento INT NULL, NumeroDias FLOAT NULL, CategoriaProfissional VARCHAR(255) NULL, HorarioParcial FLOAT NULL, HorarioCompleto FLOAT NULL, NivelVencimento FLOAT NULL, Remuneracao FLOAT NULL, Desconto FLOAT NULL, EntidadePatronal FLOAT NULL, DataEfeito DATETIME NULL, NumeroPrestacao INT NULL, TotalPrestacoes INT NULL, InseriuRegistoManual BIT NULL, CodigoRegisto VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


                ' This table and the next six link a Vencimentos row to single absence rows
                ' through FK_FaltaFuncionario. Nothing stops one absence from being linked twice
                ' in one table or from appearing in several of them, so the code that writes them
                ' has to avoid counting it twice.
                Case "VencimentosSubsidioRefeicaoFaltas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoSubsidioRefeicaoFalta INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_FaltaFuncionario INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Greve, Injustificadas and Justificadas share one shape: FK_Vencimento,
                ' FK_FaltaFuncionario and a FLOAT TemposHoras. The kind of absence comes from
                ' which table holds the row, not from a column.
                Case "VencimentosBaseFaltasGreve"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoBaseFaltaGreve INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_FaltaFuncionario INT NULL, TemposHoras FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosBaseFaltasInjustificadas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoBaseFaltaInjustificada INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_FaltaFuncionario INT NULL, TemposHoras FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosBaseFaltasJustificadas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoBaseFaltaJustificada INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_FaltaFuncionario INT NULL, TemposHoras FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Unlike the tables next to it, this one has TipoTaxa INT in place of TemposHoras,
                ' so no time amount is stored for each absence here.
                Case "VencimentosParentalidadeFaltas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoParentalidadeFalta INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_FaltaFuncionario INT NULL, TipoTaxa INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' VencimentosDoencaFaltas and VencimentosDoencaFaltasPerdaVenc are two separate
                ' lists for the same FK_Vencimento. Which list an absence goes into is decided by
                ' the code that writes it, not by a flag.
                Case "VencimentosDoencaFaltas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoDoencaFalta INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_FaltaFuncionario INT NULL, TemposHoras FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "VencimentosDoencaFaltasPerdaVenc"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoDoencaFaltaPerdaVenc INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, FK_FaltaFuncionario INT NULL, TemposHoras FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' AnoDesconto and MesDesconto are separate INTs, so a row can name a month other
                ' than the one of its Vencimentos row. ADSEFacultativa is a nullable BIT, and
                ' TipoMovimento is a bare INT.
                Case "VencimentosDescontosADSE"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoDescontoADSE INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ADSEFacultativa BIT NULL, TipoMovimento INT NULL, AnoDesconto INT NULL, MesDesconto INT NULL, Remuneracao FLOAT NULL, ValorDesconto FLOAT NULL, ValorEntidade FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    ' The follow-up for this table is ColocaValoresTabelaDescontosADSE rather than
                    ' a CriaRegistos routine. Like the others, it runs only on the call that
                    ' creates the table.
                    ColocaValoresTabelaDescontosADSE()

                ' This table heads a three-level chain. FolhasVencimentosDescricao points to it by
                ' FK_FolhaVencimentos, and FolhasVencimentosDescricaoRubricas points to the middle
                ' level by FK_FolhaVencimentosDescricao. The link columns use the singular
                ' FolhaVencimentos while the table names are plural, so joins must use those exact
                ' names.
                Case "FolhasVencimentos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FolhasVencimentos INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FonteFinanciamento INT NULL, FolhaVencimentosUnica BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Each row carries its own NumeroFolha, ValorFolha and DataPagamento, so one
                ' header can have several sheets with different numbers and pay dates. The three
                ' EntidadePatronal BITs are independent and nullable.
                Case "FolhasVencimentosDescricao"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FolhasVencimentosDescricao INT IDENTITY PRIMARY KEY, FK_FolhaVencimentos INT NULL, FK_Vinculo INT NULL, Descricao VARCHAR(255) NULL, EntidadePatronalADSE BIT NULL, EntidadePatronalCGA BIT NULL, EntidadePatronalSS BIT NULL, NumeroFolha INT NULL, ValorFolha FLOAT NULL, DataPagamento DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "FolhasVencimentosDescricaoRubricas"
                    ' The six columns Activ190Valor to Activ199Valor are a fixed set. The same set
                    ' is repeated in FolhasVencimentosLOG, RequisicaoFundosRubricas,
                    ' RequisicaoFundosLOG and FolhasVencimentoQUALATIA, and the LOG tables also
                    ' repeat it in their Inicial copies. Adding or removing one means changing
                    ' every one of these statements. Databases whose tables already exist will not
                    ' get the change through this routine.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FolhasVencimentosDescricaoRubricas INT IDENTITY PRIMARY KEY, FK_FolhaVencimentosDescricao INT NULL, FK_Rubrica INT NULL, Descricao VARCHAR(255) NULL, Activ190Valor FLOAT NULL, Activ191Valor FLOAT NULL, Activ192Valor FLOAT NULL, Activ197Valor FLOAT NULL, Activ198Valor FLOAT NULL, Activ199Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


                ' TipoLog is free text up to 255 characters. The log holds columns from all three
                ' levels of the chain, FK_FolhaVencimentos, FK_FolhaVencimentosDescricao and
                ' FK_Rubrica, so one table covers changes at any level. The header column is named
                ' FonteFinanc here, not FonteFinanciamento, so copying needs a mapping by name.
                Case "FolhasVencimentosLOG"
                    ' Each LOG table keeps an edited field twice. The column ending in Inicial
                    ' holds the value before the change, and the one without the suffix holds the
                    ' value after it. TipoLog and Utilizador come with them. DataPagamento and
                    ' DataPagamentoInicial are VARCHAR(50) here, while FolhasVencimentosDescricao
                    ' stores DataPagamento as DATETIME. The logged date is therefore text in
                    ' whatever format the writer produced, and it does not sort or compare as a
                    ' date.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FolhasVencimentosLOG INT IDENTITY PRIMARY KEY, TipoLog VARCHAR(255) NULL, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FonteFinanc INT NULL, FK_FolhaVencimentos INT NULL, FolhaUnica BIT NULL, FK_FolhaVencimentosDescricao INT NULL, FK_Vinculo INT NULL, DescricaoVinculo VARCHAR(255) NULL, NumeroFolhaInicial INT NULL, DataPagamentoInicial VARCHAR(50) NULL, NumeroFolha INT NULL, DataPagamento VARCHAR(50) NULL, FK_Rubrica INT NULL, DescricaoRubrica VARCHAR(255) NULL, Activ190ValorInicial FLOAT NULL, Activ191ValorInicial FLOAT NULL, Activ192ValorInicial FLOAT NULL, Activ197ValorInicial FLOAT NULL, Activ198ValorInicial FLOAT NULL, Activ199ValorInicial FLOAT NULL, Activ190Valor FLOAT NULL, Activ191Valor FLOAT NULL, Activ192Valor FLOAT NULL, Activ197Valor FLOAT NULL, Activ198Valor FLOAT NULL, Activ199Valor FLOAT NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' RequisicaoFundosRubricas points to this table by FK_RequisicaoFundos, which
                ' makes a two-level structure. NumeroRequisicao has no unique constraint, so the
                ' same number can appear twice for one school, year and month.
                Case "RequisicaoFundos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_RequisicaoFundos INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FonteFinanciamento INT NULL, NumeroRequisicao INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Here DataPagamento is on each rubric row as DATETIME, while in the
                ' FolhasVencimentos chain it is on the middle level. A pay date can therefore
                ' differ between the rubric lines of one request.
                Case "RequisicaoFundosRubricas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_RequisicaoFundosRubrica INT IDENTITY PRIMARY KEY, FK_RequisicaoFundos INT NULL, FK_Rubrica INT NULL, Descricao VARCHAR(255) NULL, Activ190Valor FLOAT NULL, Activ191Valor FLOAT NULL, Activ192Valor FLOAT NULL, Activ197Valor FLOAT NULL, Activ198Valor FLOAT NULL, Activ199Valor FLOAT NULL, DataPagamento DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' As in FolhasVencimentosLOG, the Inicial Activ columns come first.
                ' DataPagamentoInicial follows them, and DataPagamento follows the current ones,
                ' both as VARCHAR(50). The header column is FonteFinanc, not FonteFinanciamento as
                ' in RequisicaoFundos, so code copying between them must map it by name.
                Case "RequisicaoFundosLOG"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_RequisicaoFundosLOG INT IDENTITY PRIMARY KEY, TipoLog VARCHAR(255) NULL, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FonteFinanc INT NULL, FK_RequisicaoFundos INT NULL, NumeroRequisicaoInicial INT NULL, NumeroRequisicao INT NULL, FK_Rubrica INT NULL, DescricaoRubrica VARCHAR(255) NULL, Activ190ValorInicial FLOAT NULL, Activ191ValorInicial FLOAT NULL, Activ192ValorInicial FLOAT NULL, Activ197ValorInicial FLOAT NULL, Activ198ValorInicial FLOAT NULL, Activ199ValorInicial FLOAT NULL, DataPagamentoInicial VARCHAR(50) NULL, Activ190Valor FLOAT NULL, Activ191Valor FLOAT NULL, Activ192Valor FLOAT NULL, Activ197Valor FLOAT NULL, Activ198Valor FLOAT NULL, Activ199Valor FLOAT NULL, DataPagamento VARCHAR(50) NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' The header has the same FK_Escola, Ano, Mes and FonteFinanciamento columns as
                ' RequisicaoFundos but no number column of its own. Its lines are in
                ' PlanoAplicacaoVerbasRubricas, linked by FK_PlanoAplicacaoVerbas.
                Case "PlanoAplicacaoVerbas"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PlanoAplicacaoVerbas INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FonteFinanciamento INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "PlanoAplicacaoVerbasRubricas"
                    ' RequisitadoAcumulado, DispendidoAcumulado and EncargosMes are stored values,
                    ' not sums taken from other tables, so they keep whatever was written even if
                    ' other rows change later.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PlanoAplicacaoVerbasRubrica INT IDENTITY PRIMARY KEY, FK_PlanoAplicacaoVerbas INT NULL, FK_Rubrica INT NULL, Descricao VARCHAR(255) NULL, RequisitadoAcumulado FLOAT NULL, DispendidoAcumulado FLOAT NULL, EncargosMes FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "PlanoAplicacaoVerbasLOG"
                    ' Unlike the other LOG tables, this one has no Activ columns. It logs the
                    ' three amounts of a rubric line, each with its Inicial copy.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PlanoAplicacaoVerbasLOG INT IDENTITY PRIMARY KEY, TipoLog VARCHAR(255) NULL, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FonteFinanc INT NULL, FK_PlanoAplicacaoVerbas INT NULL, FK_Rubrica INT NULL, DescricaoRubrica VARCHAR(255) NULL, RequisitadoAcumuladoInicial FLOAT NULL, DispendidoAcumuladoInicial FLOAT NULL, EncargosMesInicial FLOAT NULL, RequisitadoAcumulado FLOAT NULL, DispendidoAcumulado FLOAT NULL, EncargosMes FLOAT NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' This table is kept per AnoCivil with no Mes column, so the guides of one year
                ' are told apart only by DataGuia and NumeroGuia. FK_Desconto has no constraint,
                ' and Descricao is kept beside it as free text.
                Case "GuiasVencimentos"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_GuiaVencimento INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoCivil INT NULL, FonteFinanciamento INT NULL, FK_Desconto INT NULL, Descricao VARCHAR(255) NULL, DataGuia DATETIME NULL, NumeroGuia INT NULL, Valor FLOAT NULL, DataPagamento DATETIME NULL, RegistoManual BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "GuiasVencimentosLOG"
                    ' Here DataGuiaInical and DataGuia are logged as DATETIME, but
                    ' DataPagamentoInicial and DataPagamento as VARCHAR(50) text. GuiasVencimentos
                    ' itself stores DataPagamento as DATETIME.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_GuiaVencimentoLOG INT IDENTITY PRIMARY KEY, TipoLog VARCHAR(255) NULL, FK_GuiaVencimento INT NULL, FK_Escola INT NULL, AnoCivil INT NULL, FonteFinanciamento INT NULL, FK_Desconto INT NULL, Descricao VARCHAR(255) NULL, DataGuiaInical DATETIME NULL, NumeroGuiaInicial INT NULL, ValorInicial FLOAT NULL, DataPagamentoInicial VARCHAR(50) NULL, DataGuia DATETIME NULL, NumeroGuia INT NULL, Valor FLOAT NULL, DataPagamento VARCHAR(50) NULL, RegistoManual BIT NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' The header holds only FK_Escola, Ano and Mes, the same shape as FicheiroSS, and
                ' everything else is in FicheiroCGAValores, linked by FK_FicheiroCGA. No unique
                ' constraint limits a school to one file per month.
                Case "FicheiroCGA"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroCGA INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "FicheiroCGAValores"
                    ' Remuneracao, Quota and Contribuicao each appear three times: in a 111
                    ' column, in a 242 column and in a plain column. Nothing in the table ties the
                    ' plain column to the other two, so whatever writes the row must keep the
                    ' three consistent.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroCGAValor INT IDENTITY PRIMARY KEY, FK_FicheiroCGA INT NULL, FK_Vencimento INT NULL, FK_Pessoal INT NULL, NomeBeneficiario VARCHAR(255) NULL, NumeroCGA VARCHAR(50) NULL, CodigoSituacao VARCHAR(50) NULL, DataEfeito DATETIME NULL, Movimento INT NULL, NumeroDias INT NULL, HorarioParcial FLOAT NULL, HorarioCompleto FLOAT NULL, CategoriaProfissional VARCHAR(255) NULL, Remuneracao111Valor FLOAT NULL, Quota111Valor FLOAT NULL, Contribuicao111Valor FLOAT NULL, Remuneracao242Valor FLOAT NULL, Quota242Valor FLOAT NULL, Contribuicao242Valor FLOAT NULL, Remuneracao FLOAT NULL, Quota FLOAT NULL, Contribuicao FLOAT NULL, TaxaFuncionario FLOAT NULL, TaxaEntidade FLOAT NULL, RegistoManual BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' The LOG keeps an Inicial copy and a current copy of sixteen fields from
                ' FicheiroCGAValores. TaxaFuncionario, TaxaEntidade and RegistoManual have no
                ' column here, so changes to them leave no before-and-after entry. The category
                ' columns are CategoriaProfissonalInicial and CategoriaProfissonal, while the
                ' source has CategoriaProfissional, so copying needs an explicit mapping.
                Case "FicheiroCGAValoresLOG"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroCGAValorLOG INT IDENTITY PRIMARY KEY, TipoLog VARCHAR(255) NULL, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FK_FicheiroCGA INT NULL, FK_FicheiroCGAValores INT NULL, FK_Pessoal INT NULL, NomeBeneficiario VARCHAR(255) NULL, NumeroCGA VARCHAR(50) NULL, CodigoSituacaoInicial VARCHAR(50) NULL, DataEfeitoInicial DATETIME NULL, MovimentoInicial INT NULL, NumeroDiasInicial INT NULL, HorarioParcialInicial FLOAT NULL, HorarioCompletoInicial FLOAT NULL, CategoriaProfissonalInicial VARCHAR(255) NULL, Remuneracao111ValorInicial FLOAT NULL, Quota111ValorInicial FLOAT NULL, Contribuicao111ValorInicial FLOAT NULL, Remuneracao242ValorInicial FLOAT NULL, Quota242ValorInicial FLOAT NULL, Contribuicao242ValorInicial FLOAT NULL, RemuneracaoInicial FLOAT NULL, QuotaInicial FLOAT NULL, ContribuicaoInicial FLOAT NULL, CodigoSituacao VARCHAR(50) NULL, DataEfeito DATETIME NULL, Movimento INT NULL, NumeroDias INT NULL, HorarioParcial FLOAT NULL, HorarioCompleto FLOAT NULL, CategoriaProfissonal VARCHAR(255) NULL, Remuneracao111Valor FLOAT NULL, Quota111Valor FLOAT NULL, Contribuicao111Valor FLOAT NULL, Remuneracao242Valor FLOAT NULL, Quota242Valor FLOAT NULL, Contribuicao242Valor FLOAT NULL, Remuneracao FLOAT NULL, Quota FLOAT NULL, Contribuicao FLOAT NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "FicheiroSS"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroSS INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' NumeroProcesso is INT and NumeroSS is VARCHAR(50), so leading zeros are kept
                ' only in NumeroSS. NumeroDias is FLOAT here but INT in FicheiroCGAValores. There
                ' are no Quota or Contribuicao columns, and TaxaFuncionario and TaxaEntidade carry
                ' the rates.
                Case "FicheiroSSValores"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroSSValor INT IDENTITY PRIMARY KEY, FK_FicheiroSS INT NULL, FK_Vencimento INT NULL, FK_Pessoal INT NULL, NomeBeneficiario VARCHAR(255) NULL, NumeroProcesso INT NULL, NumeroSS VARCHAR(50) NULL, DataNascimento DATETIME NULL, MesReferencia VARCHAR(50) NULL, Natureza VARCHAR(50) NULL, Sinal VARCHAR(50) NULL, NumeroDias FLOAT NULL, Remuneracao111Valor FLOAT NULL, Remuneracao242Valor FLOAT NULL, Remuneracao FLOAT NULL, TaxaFuncionario FLOAT NULL, TaxaEntidade FLOAT NULL, RegistoManual BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Eight fields are logged with an Inicial copy: MesReferencia, Natureza, Sinal,
                ' NumeroDias, the three Remuneracao columns and TaxaFuncionario. TaxaEntidade and
                ' RegistoManual of FicheiroSSValores have no column here.
                Case "FicheiroSSValoresLOG"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroSSValorLOG INT IDENTITY PRIMARY KEY, TipoLog VARCHAR(255) NULL, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FK_FicheiroSS INT NULL, FK_FicheiroSSValores INT NULL, FK_Pessoal INT NULL, NomeBeneficiario VARCHAR(255) NULL, NumeroSS VARCHAR(50) NULL, NumeroProcesso INT NULL, MesReferenciaInicial VARCHAR(50) NULL, NaturezaInicial VARCHAR(50) NULL, SinalInicial VARCHAR(50) NULL, NumeroDiasInicial FLOAT NULL, Remuneracao111ValorInicial FLOAT NULL, Remuneracao242ValorInicial FLOAT NULL, RemuneracaoInicial FLOAT NULL, TaxaFuncionarioInicial FLOAT NULL, MesReferencia VARCHAR(50) NULL, Natureza VARCHAR(50) NULL, Sinal VARCHAR(50) NULL, NumeroDias FLOAT NULL, Remuneracao111Valor FLOAT NULL, Remuneracao242Valor FLOAT NULL, Remuneracao FLOAT NULL, TaxaFuncionario FLOAT NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Unlike the CGA and SS headers, this one also stores CodigoServico, NIPC, Nome,
                ' ReferenciaDUC, RetencaoOE and NumeroFicheiro. All but NumeroFicheiro are text,
                ' so codes keep their leading zeros.
                Case "FicheiroADSE"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroADSE INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, CodigoServico VARCHAR(50) NULL, NIPC VARCHAR(50) NULL, Nome VARCHAR(255) NULL, ReferenciaDUC VARCHAR(50) NULL, RetencaoOE VARCHAR(50) NULL, NumeroFicheiro INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Remuneracao, Desconto and Contribuicao each have a 111 column, a 242 column and
                ' a plain column, nine amounts in all, and nothing ties the plain column to the
                ' other two. AnoMesReceita and AnoMesReporte are text, so their format is whatever
                ' the writer uses, and they sort as strings.
                Case "FicheiroADSEValores"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroADSEValor INT IDENTITY PRIMARY KEY, FK_FicheiroADSE INT NULL, FK_Vencimento INT NULL, FK_Pessoal INT NULL, NomeBeneficiario VARCHAR(255) NULL, NumeroProcesso INT NULL, NIF VARCHAR(50) NULL, NUB VARCHAR(50) NULL, NCGA VARCHAR(50) NULL, NISS VARCHAR(50) NULL, AnoMesReceita VARCHAR(50) NULL, TipoMovimento INT NULL, AnoMesReporte VARCHAR(50) NULL, TipoTransferencia INT NULL, NIPCTransferencia VARCHAR(50) NULL, DataTransferencia DATETIME NULL, Remuneracao111Valor FLOAT NULL, Remuneracao242Valor FLOAT NULL, Remuneracao FLOAT NULL, Desconto111Valor FLOAT NULL, Desconto242Valor FLOAT NULL, Desconto FLOAT NULL, Contribuicao111Valor FLOAT NULL, Contribuicao242Valor FLOAT NULL, Contribuicao FLOAT NULL, TaxaFuncionario FLOAT NULL, TaxaEntidade FLOAT NULL, RegistoManual BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "FicheiroADSEValoresLOG"
                    ' DataTransferencia and DataTransferenciaInicial are VARCHAR(50) in this log,
                    ' while FicheiroADSEValores stores DataTransferencia as DATETIME.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroADSEValorLOG INT IDENTITY PRIMARY KEY, TipoLog VARCHAR(255) NULL, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FK_FicheiroADSE INT NULL, FK_FicheiroADSEValores INT NULL, FK_Pessoal INT NULL, NomeBeneficiario VARCHAR(255) NULL, NumeroProcesso INT NULL, NIF VARCHAR(50) NULL, NUB VARCHAR(50) NULL, NCGA VARCHAR(50) NULL, NISS VARCHAR(50) NULL, AnoMesReceita VARCHAR(50) NULL, TipoMovimentoInicial INT NULL, AnoMesReporteInicial VARCHAR(50) NULL, TipoTransferenciaInicial INT NULL, NIPCTransferenciaInicial VARCHAR(50) NULL, DataTransferenciaInicial VARCHAR(50) NULL, Remuneracao111ValorInicial FLOAT NULL, Remuneracao242ValorInicial FLOAT NULL, RemuneracaoInicial FLOAT NULL, Desconto111ValorInicial FLOAT NULL, Desconto242ValorInicial FLOAT NULL, DescontoInicial FLOAT NULL, Contribuicao111ValorInicial FLOAT NULL, Contribuicao242ValorInicial FLOAT NULL, ContribuicaoInicial FLOAT NULL, TipoMovimento INT NULL, AnoMesReporte VARCHAR(50) NULL, TipoTransferencia INT NULL, NIPCTransferencia VARCHAR(50) NULL, DataTransferencia VARCHAR(50) NULL, Remuneracao111Valor FLOAT NULL, Remuneracao242Valor FLOAT NULL, Remuneracao FLOAT NULL, Desconto111Valor FLOAT NULL, Desconto242Valor FLOAT NULL, Desconto FLOAT NULL, Contribuicao111Valor FLOAT NULL, Contribuicao242Valor FLOAT NULL, Contribuicao FLOAT NULL, TaxaFuncionario FLOAT NULL, TaxaEntidade FLOAT NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' This header has Ano but no Mes, unlike the other file headers, so each
                ' FicheiroIRS row stands for a whole year of one school.
                Case "FicheiroIRS"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroIRS INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, CodigoServico VARCHAR(50) NULL, NIF VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Every amount is FLOAT, and TipoRendimento and LocalRendimento are free text up
                ' to 50 characters. NumeroAnosAnteriores is an INT beside ValorAnosAnteriores, and
                ' nothing in the row ties the two together.
                Case "FicheiroIRSValores"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroIRSValor INT IDENTITY PRIMARY KEY, FK_FicheiroIRS INT NULL, FK_Pessoal INT NULL, NomeBeneficiario VARCHAR(255) NULL, NumeroProcesso INT NULL, NIF VARCHAR(50) NULL, ValorAnosAnteriores FLOAT NULL, NumeroAnosAnteriores INT NULL, RendimentosAno FLOAT NULL, RetencaoAno FLOAT NULL, ContribuicoesCGA FLOAT NULL, ContribuicoesSS FLOAT NULL, ContribuicoesADSE FLOAT NULL, QuotizacaoSindicatos FLOAT NULL, TipoRendimento VARCHAR(50) NULL, LocalRendimento VARCHAR(50) NULL, RegistoManual BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Ten value fields of FicheiroIRSValores, from ValorAnosAnteriores to
                ' LocalRendimento, are logged with an Inicial copy. NomeBeneficiario,
                ' NumeroProcesso and NIF appear once, and RegistoManual has no column here.
                Case "FicheiroIRSValoresLOG"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroIRSValorLOG INT IDENTITY PRIMARY KEY, TipoLog VARCHAR(255) NULL, FK_Escola INT NULL, Ano INT NULL, FK_FicheiroIRS INT NULL, FK_FicheiroIRSValores INT NULL, FK_Pessoal INT NULL, NomeBeneficiario VARCHAR(255) NULL, NumeroProcesso INT NULL, NIF VARCHAR(50) NULL, ValorAnosAnterioresInicial FLOAT NULL, NumeroAnosAnterioresInicial INT NULL, RendimentosAnoInicial FLOAT NULL, RetencaoAnoInicial FLOAT NULL, ContribuicoesCGAInicial FLOAT NULL, ContribuicoesSSInicial FLOAT NULL, ContribuicoesADSEInicial FLOAT NULL, QuotizacaoSindicatosInicial FLOAT NULL, TipoRendimentoInicial VARCHAR(50) NULL, LocalRendimentoInicial VARCHAR(50) NULL, ValorAnosAnteriores FLOAT NULL, NumeroAnosAnteriores INT NULL, RendimentosAno FLOAT NULL, RetencaoAno FLOAT NULL, ContribuicoesCGA FLOAT NULL, ContribuicoesSS FLOAT NULL, ContribuicoesADSE FLOAT NULL, QuotizacaoSindicatos FLOAT NULL, TipoRendimento VARCHAR(50) NULL, LocalRendimento VARCHAR(50) NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "PessoalSubstTemporaria"
                    ' NIFDocenteSubstituido is INT, so leading zeros are not kept. The NIF columns
                    ' of the file tables are VARCHAR(50), so comparing the two needs a conversion.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PessoalSubstTemporaria INT IDENTITY PRIMARY KEY, FK_Pessoal INT NULL, NIFDocenteSubstituido INT NULL, DataInicio DATETIME NULL, DataFim DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' No unique constraint covers FK_Escola, Ano and Mes here. ExportacaoMISILOG rows
                ' point to this header through FK_ExportacaoMISI, while
                ' ExportacaoMISIPessoalNaoExportado rows point to a log row, not to the header.
                ' CreatedBy and ModifiedBy allow 50 characters.
                Case "ExportacaoMISI"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_ExportacaoMISI INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, CodigoEscolaAgrupamento VARCHAR(50) NULL, NomeResponsavel VARCHAR(255) NULL, EmailResponsavel VARCHAR(255) NULL, TelefoneResponsavel VARCHAR(50) NULL, FaxResponsavel VARCHAR(50) NULL, Observacoes VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "ExportacaoMISILOG"
                    ' RelatorioErros and FicheiroXML are IMAGE columns and hold binary data.
                    ' NomeFicheiroXML, VersaoSoftware and EnderecoIP allow 50 characters each.
                    ' Under SQL Server's default settings a longer value makes the insert fail
                    ' instead of being cut short.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_ExportacaoMISILOG INT IDENTITY PRIMARY KEY, FK_ExportacaoMISI INT NULL, EnviouFicheiro BIT NULL, EnvioComSucesso BIT NULL, RelatorioEnvio VARCHAR(255) NULL, DataEnvio DATETIME NULL, VersaoSoftware VARCHAR(50) NULL, RelatorioErros IMAGE NULL, FicheiroXML IMAGE NULL, NomeFicheiroXML VARCHAR(50) NULL, EnderecoIP VARCHAR(50) NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Each row pairs one log entry with one FK_Pessoal. The key column is
                ' PK_ExportacaoMISIPessoalNaoExp, not named after the full table, so code must use
                ' that exact name.
                Case "ExportacaoMISIPessoalNaoExportado"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_ExportacaoMISIPessoalNaoExp INT IDENTITY PRIMARY KEY, FK_ExportacaoMISILOG INT NULL, FK_Pessoal INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' NIBEscola is VARCHAR(50), so an account number keeps its leading zeros.
                ' DataTransferencia is a DATETIME on this header, and the value rows carry no date
                ' of their own.
                Case "FicheiroBanco"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroBanco INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, NIBEscola VARCHAR(50) NULL, DataTransferencia DATETIME NULL, ReferenciaEscolaBanco VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Abonos, Descontos and Receber each have a 111 column, a 242 column and a plain
                ' column, the same three-way split as in the CGA, SS and ADSE files. That makes
                ' nine amounts per person, and none is computed from another.
                Case "FicheiroBancoValores"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroBancoValor INT IDENTITY PRIMARY KEY, FK_FicheiroBanco INT NULL, FK_Pessoal INT NULL, NomeFuncionario VARCHAR(255) NULL, NumeroProcesso INT NULL, NIF VARCHAR(50) NULL, NIB VARCHAR(50) NULL, Abonos111Valor FLOAT NULL, Descontos111Valor FLOAT NULL, Receber111Valor FLOAT NULL, Abonos242Valor FLOAT NULL, Descontos242Valor FLOAT NULL, Receber242Valor FLOAT NULL, AbonosValor FLOAT NULL, DescontosValor FLOAT NULL, ReceberValor FLOAT NULL, RegistoManual BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' All nine amounts are logged with an Inicial copy, while NomeFuncionario,
                ' NumeroProcesso, NIF and NIB appear only once, so a change to NIB has no
                ' before-and-after pair here.
                Case "FicheiroBancoValoresLOG"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheiroBancoValorLOG INT IDENTITY PRIMARY KEY, TipoLog VARCHAR(255) NULL, FK_Escola INT NULL, Ano INT NULL, Mes INT NULL, FK_FicheiroBanco INT NULL, FK_FicheiroBancoValores INT NULL, FK_Pessoal INT NULL, NomeFuncionario VARCHAR(255) NULL, NumeroProcesso INT NULL, NIF VARCHAR(50) NULL, NIB VARCHAR(50) NULL, Abonos111ValorInicial FLOAT NULL, Descontos111ValorInicial FLOAT NULL, Receber111ValorInicial FLOAT NULL, Abonos242ValorInicial FLOAT NULL, Descontos242ValorInicial FLOAT NULL, Receber242ValorInicial FLOAT NULL, AbonosValorInicial FLOAT NULL, DescontosValorInicial FLOAT NULL, ReceberValorInicial FLOAT NULL, Abonos111Valor FLOAT NULL, Descontos111Valor FLOAT NULL, Receber111Valor FLOAT NULL, Abonos242Valor FLOAT NULL, Descontos242Valor FLOAT NULL, Receber242Valor FLOAT NULL, AbonosValor FLOAT NULL, DescontosValor FLOAT NULL, ReceberValor FLOAT NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' No unique constraint covers FK_Pessoal or FK_Utilizador, so one person can be
                ' linked to several users and one user to several people. A lookup that expects a
                ' single match has to choose one.
                Case "D_LigacaoUtilizadores"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_LigacaoUtilizador INT IDENTITY PRIMARY KEY, FK_Pessoal INT NULL, FK_Utilizador INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' TipoMotivo is a bare INT with no range check, and Descricao is free text. The
                ' seed rows get PK values from 1 upward on a newly created table, and nothing in
                ' this routine fixes which value each row receives.
                Case "D_MotivoCessacaoFuncao"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_MotivoCessacaoFuncao INT IDENTITY PRIMARY KEY, TipoMotivo INT NULL, Descricao VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                    CriaRegistosMotivoCessacaoFuncao()


                ' EmailPara is a single VARCHAR(255), so several recipients must fit in one
                ' string. TextoEmail is TEXT, which SQL cannot compare with = or sort.
                ' EnvioComSucesso is a nullable BIT, so a row can exist with no recorded outcome.
                Case "E_EmailEnviado"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_EmailEnviado INT IDENTITY PRIMARY KEY, FK_Pessoal INT NULL, DataEnvio DATETIME NULL, EmailDe VARCHAR(255) NULL, EmailPara VARCHAR(255) NULL, Assunto VARCHAR(255) NULL, TextoEmail TEXT NULL, NomeDestinatario VARCHAR(255) NULL, EnvioComSucesso BIT NULL, NomeUtilizadorQueEnviou VARCHAR(255) NULL, FK_Utilizador INT NULL, TipoUtilizador VARCHAR(255) NULL, EnderecoIP VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "E_EmailApagado"
                    ' This table repeats the columns of E_EmailEnviado and adds FK_EmailEnviado,
                    ' Anexos and the FK_UtilizadorApagou, TipoUtilizadorApagou and
                    ' EnderecoIPApagou columns. A column added to E_EmailEnviado has to be added
                    ' here too, or that value has nowhere to go when a row is copied across.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_EmailApagado INT IDENTITY PRIMARY KEY, FK_EmailEnviado INT NULL, FK_Pessoal INT NULL, DataEnvio DATETIME NULL, EmailDe VARCHAR(255) NULL, EmailPara VARCHAR(255) NULL, Assunto VARCHAR(255) NULL, TextoEmail TEXT NULL, NomeDestinatario VARCHAR(255) NULL, EnvioComSucesso BIT NULL, NomeUtilizadorQueEnviou VARCHAR(255) NULL, FK_Utilizador INT NULL, TipoUtilizador VARCHAR(255) NULL, EnderecoIP VARCHAR(50) NULL, Anexos VARCHAR(255) NULL, FK_UtilizadorApagou INT NULL, TipoUtilizadorApagou VARCHAR(255) NULL, EnderecoIPApagou VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' There are five BIT columns, SegundaFeira to SextaFeira, and no column for any
                ' other day. No unique constraint covers FK_Pessoal, so a person can have more
                ' than one row, and readers must decide which one applies.
                Case "PessoalDiasSemanaSubRefeicao"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PessoalDiasSemanaSubRefeicao INT IDENTITY PRIMARY KEY, FK_Pessoal INT NULL, SegundaFeira BIT NULL, TercaFeira BIT NULL, QuartaFeira BIT NULL, QuintaFeira BIT NULL, SextaFeira BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Unlike the other rubric tables, this one has no FK_Escola and names its funding
                ' column FF instead of FonteFinanciamento. Rows are told apart only by Ano, Mes,
                ' FF and FK_Rubrica, and Rubrica is stored as text beside the id.
                Case "FolhasVencimentoQUALATIA"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FolhaVencimentoQUALATIA INT IDENTITY PRIMARY KEY, Ano INT NULL, Mes INT NULL, FF INT NULL, FK_Rubrica INT NULL, Rubrica VARCHAR(255) NULL, Activ190Valor FLOAT NULL, Activ191Valor FLOAT NULL, Activ192Valor FLOAT NULL, Activ197Valor FLOAT NULL, Activ198Valor FLOAT NULL, Activ199Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


                ' There are three triples of ValorTributavel, TaxaAplicada and ValorDesconto: a
                ' plain one, one with the Pensoes suffix and one with AnosAnteriores. The table is
                ' separate from VencimentosDescontosIRS and is linked to the same Vencimentos row
                ' by FK_Vencimento.
                Case "VencimentosDescontosIRSSupl"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_VencimentoDescontoIRSSupl INT IDENTITY PRIMARY KEY, FK_Vencimento INT NULL, ValorTributavel FLOAT NULL, TaxaAplicada FLOAT NULL, ValorDesconto FLOAT NULL, ValorTributavelPensoes FLOAT NULL, TaxaAplicadaPensoes FLOAT NULL, ValorDescontoPensoes FLOAT NULL, ValorTributavelAnosAnteriores FLOAT NULL, TaxaAplicadaAnosAnteriores FLOAT NULL, ValorDescontoAnosAnteriores FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                ' Each row holds one ValorKey string of up to 255 characters, and nothing keeps
                ' the values unique. The key column is PK_RunStartStask, so queries must use that
                ' exact name.
                Case "D_RunStartTask"
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_RunStartStask INT IDENTITY PRIMARY KEY, ValorKey VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)

                Case "D_LOG"
                    ' RegistoLOG allows 500 characters. Under SQL Server's default settings a
                    ' longer entry makes the insert fail instead of being cut short. AnexoLOG is
                    ' an IMAGE column for binary attachments.
                    sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_LOG INT IDENTITY PRIMARY KEY, AnoEconomico INT NULL, TipoLOG VARCHAR(255) NULL, RegistoLOG VARCHAR(500) NULL, AnexoLOG IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"

                    ' AnoEconomico is stored apart from CreatedOn, so the two can differ. TipoLOG
                    ' is free text up to 255 characters with no fixed set of values.
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, sql)


            End Select

        Catch ex As Exception
            ' The label carries the table name, so the log shows which CREATE or seeding step
            ' failed. Only ex.Message is written, without the exception type or stack trace. The
            ' exception is not rethrown, so the caller goes on exactly as it would after success.
            EscreveLogErro("Criar Tabela '" & NomeTabela & "'", ex.Message)
        End Try
    End Sub

End Class
End Namespace
