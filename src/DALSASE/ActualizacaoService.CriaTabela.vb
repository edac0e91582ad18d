Imports ServiceStack.OrmLite.SqlServer
Imports LorroTix.SubSonicHelper.ConnString
Imports ServiceStack.OrmLite

Imports SubSonic
Imports System.Data.OleDb
Imports System.Web

Namespace LorroTix.DALSASE
Partial Class ActualizacaoService


    ''' <summary>
    ''' Creates one table from a fixed list of names and, for some, inserts starter rows or adds
    ''' foreign keys. Returns True when a listed table was missing and its statements were sent.
    ''' Returns False when the table exists or the name is not listed.
    ''' </summary>
    Private Function CriaTabela(ByVal nomeTabela As String) As Boolean
        ' Returns False without running any SQL when the table is already there. This is why seed
        ' rows and foreign keys below are written only on the call that creates the table, and why
        ' repeated calls do not add duplicates. If a statement after a CREATE fails, the table
        ' still exists, so later calls stop here and leave the remaining steps undone.
        If VerificaExisteTabela(nomeTabela) Then Return False
        ' strSql holds one statement at a time. Each block overwrites it before the matching
        ' ExecuteSQL call, so blocks that send several statements, such as the seeded tables and
        ' the two foreign-key blocks, reuse the same variable in turn. Case Else returns before
        ' the variable is ever used, so its empty starting value is never sent.
        Dim strSql As String = ""

        ' Every case matches a fixed literal. Wherever nomeTabela is joined into the SQL, it
        ' therefore equals that case's literal, and no other text reaches the statement.
        Select Case nomeTabela
            ' Case labels are compared as strings under the project's Option Compare setting. With
            ' Binary comparison the match is case-sensitive, so "d_versao" reaches Case Else and
            ' returns False. The first matching label wins, and each label in this list appears
            ' only once.
            Case "D_Versao"
                ' INT IDENTITY with no seed or step starts at 1 and steps by 1, so the first row
                ' in a new table gets key 1. PRIMARY KEY without options is clustered. Tables in
                ' this short form have only nullable columns and no defaults, so any column an
                ' insert leaves out stays NULL.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Versao INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Versao VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ' The CREATE is sent on its own and has to finish before the INSERT below, because
                ' that INSERT names the new table. This method opens no transaction, so the two
                ' statements are not committed together.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' Seeds a single row for FK_Escola 1, which becomes PK_Versao 1. The audit columns
                ' are filled by hand because this table has no defaults.
                strSql = "INSERT INTO [dbo].[" & nomeTabela & "] (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, '2009.1', GETDATE(), 'INOVAR-MIRETEC', GETDATE(), 'INOVAR-MIRETEC' )"
                ' GETDATE() is evaluated by SQL Server, so the audit times come from the database
                ' server's clock, not the application host's. The statement holds only constants,
                ' so sending it twice would store two rows. Only the existence check at the top
                ' keeps it to one.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' Leaving the block goes straight to the final Return True. The inserted row is
                ' not read back, so the method does not confirm that PK_Versao 1 was produced.
                Exit Select

            ' Each of the three periods is a start and end DATETIME pair in the same row, not a
            ' child row. Adding a period would need new columns in this statement and in every
            ' query that reads them. PeriodoActivo is a plain INT with no range check, so a value
            ' outside 1 to 3 is stored as given.
            Case "D_AnoLectivo"
                ' Activo is a nullable BIT and the statement declares no unique constraint.
                ' Nothing stops two rows for the same FK_Escola from both having Activo = 1, so a
                ' reader looking for the active year must decide what to do with more than one.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnoLectivo INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Ano INT NULL, AnoLectivo VARCHAR(50) NULL, Activo BIT NULL, PeriodoActivo INT NULL, P1DataInicio DATETIME NULL, P1DataFim DATETIME NULL, P2DataInicio DATETIME NULL, P2DataFim DATETIME NULL, P3DataInicio DATETIME NULL, P3DataFim DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' The audit columns are left out of this insert, and the table has no defaults, so
                ' they stay NULL in the seeded row. The dates are unseparated yyyymmdd strings,
                ' which SQL Server reads the same under any language or DATEFORMAT setting. Each
                ' period starts the day after the previous one ends.
                strSql = "INSERT INTO [dbo].[" & nomeTabela & "] (FK_Escola, Ano, AnoLectivo, Activo, PeriodoActivo, P1DataInicio, P1DataFim, P2DataInicio, P2DataFim, P3DataInicio, P3DataFim) VALUES (1, 2008, '2008/09', 1, 1, '20080901', '20081231', '20090101', '20090413', '20090414', '20090831')"
                ' In a freshly created table this seeded row becomes PK_AnoLectivo 1 with Activo 1
                ' and PeriodoActivo 1, so a lookup of the active row for FK_Escola 1 finds it
                ' right after creation. Ano is an INT and AnoLectivo is VARCHAR(50). No constraint
                ' keeps the two consistent.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' PodeApagar is a nullable BIT. A filter such as PodeApagar = 1 or PodeApagar = 0
            ' skips rows where it is NULL, so a row inserted without it matches neither test.
            Case "D_Alineas"
                ' DescricaoAlinea allows 255 characters. With ANSI_WARNINGS ON, the usual
                ' connection setting, an insert of a longer string fails with a truncation error
                ' rather than storing a shortened value.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Alinea INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, DescricaoAlinea VARCHAR(255) NULL, PodeApagar BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' Seed helpers run right after their CREATE and from nowhere else in this routine.
                ' Because of the existence check at the top, their rows are inserted once, and
                ' each helper relies on the table it fills having just been created.
                CriaAlineasIniciais()
                Exit Select

            ' LimiteMinimo and LimiteMaximo are FLOAT with no check that the minimum is below the
            ' maximum, so overlapping or inverted bands are stored as written. FLOAT holds
            ' approximate binary values: 0.1 is not stored exactly, so a computed value tested
            ' with = against a limit can miss, while range tests with < and <= behave as expected.
            Case "S_Escaloes"
                ' Ordem is a nullable INT with no unique constraint. Two bands for the same
                ' school, year and level can share an order value, so a reader that needs a stable
                ' order must add a tie-breaker such as PK_Escalao.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Escalao INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoLectivo INT NULL, FK_NivelEnsino INT NULL, Abreviatura VARCHAR(50) NULL, Descricao VARCHAR(255) NULL, LimiteMinimo FLOAT NULL, LimiteMaximo FLOAT NULL, Ordem INT NULL, EscalaoParaDeficientes BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' CriaEscaloesIniciais follows the CREATE inside this case, so it runs only on the
                ' call that found S_Escaloes absent. A database where the table came into being
                ' some other way gets nothing from this helper here.
                CriaEscaloesIniciais()
                Exit Select

            ' Percentagem is declared BIT, so it holds only 0, 1 or NULL, and SQL Server stores
            ' any non-zero integer written to it as 1. Bonificacao itself is VARCHAR(255), not a
            ' numeric column.
            Case "S_Bonificacoes"
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Bonificacao INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, TipoBonificacao INT NULL, Percentagem BIT NULL, Bonificacao VARCHAR(255) NULL, Ordem INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                CriaBonificacoesIniciais()
                Exit Select

            ' Band, year and bonus are linked through three plain INT columns. The statement
            ' declares no unique constraint on that triple, so the same combination can be
            ' inserted twice with different Valor amounts, and a lookup expecting one row must
            ' choose between them.
            Case "S_BonificacoesEscaloes"
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_BonificacaoEscalao INT IDENTITY PRIMARY KEY, FK_Escalao INT NULL, FK_Ano INT NULL, FK_Bonificacao INT NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                CriaBonificacoesEscaloesIniciais()
                Exit Select

            ' Most flags on a candidature are nullable BITs, so each flag has three states. A
            ' filter like RSI = 0 leaves out rows where RSI was never set, so code counting unset
            ' cases must also test IS NULL.
            Case "S_Candidaturas"
                ' Observacoes is TEXT. SQL Server cannot compare TEXT with = or sort by it, so
                ' such queries must convert the column first.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Candidatura INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_Aluno INT NULL, FK_Matricula INT NULL, FK_Ano INT NULL, FK_Turma INT NULL, NomeTurma VARCHAR(255) NULL, Repetente BIT NULL, AnoLectivo INT NULL, FK_Escalao INT NULL, ValorCapitacao FLOAT NULL, NumeroElementosAgregado INT NULL, MudouEscalaoManual BIT NULL, FichaIncompleta BIT NULL, AlunoNEE BIT NULL, EmprestimoLivros BIT NULL, SemLivros BIT NULL, Institucionalizado BIT NULL, RSI BIT NULL, TemIrmaos BIT NULL, Observacoes TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' Each member row carries four FLOAT income and tax fields. NumProcessoIrmao is an INT
            ' with no constraint, so any number is accepted, including one that matches no row
            ' anywhere else.
            Case "S_CandidaturasAgregado"
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_CandidaturaAgregado INT IDENTITY PRIMARY KEY, FK_Candidatura INT NULL, FK_Parentesco INT NULL, Nome VARCHAR(255) NULL, NumProcessoIrmao INT NULL, RAnualSujeitoIRS FLOAT NULL, RAnualNaoSujeitoIRS FLOAT NULL, DeducoesColecta FLOAT NULL, ColectaLiquida FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' The statement declares no unique constraint on the FK_Candidatura and FK_Alinea
            ' pair. The same pair can be stored twice, and a count of rows per candidature then
            ' counts the duplicate as well.
            Case "S_CandidaturasAlineas"
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_CandidaturaAlinea INT IDENTITY PRIMARY KEY, FK_Candidatura INT NULL, FK_Alinea INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' The statement declares no unique constraint on FK_Escola, so one school can end up
            ' with several configuration rows, and readers need their own rule for choosing one.
            ' ValorSenhaAlimentacao is FLOAT, stored approximately.
            Case "D_Configuracoes"
                ' Unlike the other short-form tables, D_Configuracoes has no CreatedOn, CreatedBy,
                ' ModifiedOn or ModifiedBy columns.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Configuracao INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, NomeResponsavelGallerex VARCHAR(255) NULL, DataDevolverComunicadoGALLEREX DATETIME NULL, ValorSenhaAlimentacao FLOAT NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' Each row pairs a text value with an integer key for one school and year. The
            ' statement declares no unique constraint, so the same EscalaoGallerex can be paired
            ' with two different FK_EscalaoSige values in one year, and a lookup must decide which
            ' one to use.
            Case "S_EscaloesGallerexSige"
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EscalaoGallerexSige INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoLectivo INT NULL, EscalaoGallerex VARCHAR(50) NULL, FK_EscalaoSige INT NULL, NomeEscalaoSige VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "LE_LeiteEscolarRelatorioDiario"
                ' From here the long-form blocks spell the table name out instead of using
                ' nomeTabela. The two are equal because the case matched. Default constraints are
                ' named DF_<table>_<column>, and these names must be unique in the schema, so a
                ' copied block needs new names. CreatedOn and ModifiedOn default to getdate() only
                ' on insert; an UPDATE leaves ModifiedOn as it was unless the caller sets it. Data
                ' and Fk_Escola have no default, so every insert must supply them.
                strSql = "CREATE TABLE [dbo].[LE_LeiteEscolarRelatorioDiario](" & _
                                "[Pk_LeiteEscolarRelatorioDiario] [int] IDENTITY(1,1) NOT NULL," & _
                                " [Data] [datetime] NOT NULL," & _
                                " [PacotesGastos] [int] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioDiario_PacotesGastos]  DEFAULT (0)," & _
                                " [AlunosServidos] [int] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioDiario_AlunosServidos]  DEFAULT (0)," & _
                                " [Fk_Escola] [int] NOT NULL," & _
                                " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioDiario_CreatedOn]  DEFAULT (getdate())," & _
                                " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioDiario_ModifiedOn]  DEFAULT (getdate())," & _
                                " [CreatedBy] [varchar](255) NULL," & _
                                " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                                "(" & _
                                "[Pk_LeiteEscolarRelatorioDiario] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY]"
                ' Data is DATETIME, so it also stores a time of day. The statement declares no
                ' unique constraint on Fk_Escola and Data: two reports for the same school and day
                ' are both accepted, and two values on the same day with different times compare
                ' as unequal.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' Data, DataValidade, NumeroGuiaRemessa and Lote are NOT NULL without a default, so
            ' every insert must give all four; an empty string is accepted for the two text
            ' columns. The four counts default to 0, so an insert that gives only the required
            ' columns stores a report with all counts at zero.
            Case "LE_LeiteEscolarRelatorioMensal"
                strSql = "CREATE TABLE [dbo].[LE_LeiteEscolarRelatorioMensal](" & _
                            "[Pk_LeiteEscolarRelatorioMensal] [int] IDENTITY(1,1) NOT NULL," & _
                            " [NumeroGuiaRemessa] [varchar](50) NOT NULL," & _
                            " [Lote] [varchar](50) NOT NULL," & _
                            " [DataValidade] [datetime] NOT NULL," & _
                            " [LeiteRecebido] [int] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioMensal_LeiteRecebido]  DEFAULT (0)," & _
                            " [LeiteAdulterado] [int] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioMensal_LeiteAdulterado]  DEFAULT (0)," & _
                            " [LeiteAdulteradoReposto] [int] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioMensal_LeiteAdulteradoReposto]  DEFAULT (0)," & _
                            " [Fk_Escola] [int] NOT NULL," & _
                            " [Data] [datetime] NOT NULL," & _
                            " [SobraMesAnterior] [int] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioMensal_SobraMesAnterior]  DEFAULT (0)," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioMensal_CreatedOn]  DEFAULT (getdate())," & _
                            " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarRelatorioMensal_ModifiedOn]  DEFAULT (getdate())," & _
                            " [CreatedBy] [varchar](255) NULL," & _
                            " [ModifiedBy] [varchar](255) NULL," & _
                       " PRIMARY KEY CLUSTERED " & _
                                "( " & _
                                "[Pk_LeiteEscolarRelatorioMensal] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY] "
                ' SobraMesAnterior defaults to 0, and the database does not fill it from the
                ' previous month's row. A report inserted without it starts its carry-over from
                ' zero whatever the earlier month held.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' The two school columns are NOT NULL with no default and no foreign key. The
            ' statement has no check that they differ, so a transfer from a school to itself is
            ' stored.
            Case "LE_LeiteEscolarTransferido"
                strSql = "CREATE TABLE [dbo].[LE_LeiteEscolarTransferido](" & _
                                "[Pk_LeiteEscolarTransferido] [int] IDENTITY(1,1) NOT NULL," & _
                                " [Data] [datetime] NOT NULL," & _
                                " [Fk_EscolaDadora] [int] NOT NULL," & _
                                " [Fk_EscolaReceptora] [int] NOT NULL," & _
                                " [LeiteTransferido] [int] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarTransferido_LeiteTransferido]  DEFAULT (0)," & _
                                " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarTransferido_CreatedOn]  DEFAULT (getdate())," & _
                                " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_LE_LeiteEscolarTransferido_ModifiedOn]  DEFAULT (getdate())," & _
                                " [CreatedBy] [varchar](255) NULL," & _
                                " [ModifiedBy] [varchar](255) NULL," & _
                            " PRIMARY KEY CLUSTERED " & _
                                "( " & _
                                "[Pk_LeiteEscolarTransferido] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY]"
                ' LeiteTransferido defaults to 0, so a row inserted without it records a transfer
                ' of zero instead of failing.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            ' CausaAcidente is nullable here, while the text column in each of the other accident
            ' lookups is NOT NULL. A cause row with no text can therefore exist and still be
            ' referenced.
            Case "SE_SinistroCausaAcidente"
                strSql = "CREATE TABLE [dbo].[SE_SinistroCausaAcidente](" & _
                                    "[Pk_SinistroCausaAcidente] [int] IDENTITY(1,1) NOT NULL," & _
                                    " [CausaAcidente] [varchar](200) NULL," & _
                                    " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroCausaAcidente_CreatedOn]  DEFAULT (getdate())," & _
                                    " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroCausaAcidente_ModifiedOn]  DEFAULT (getdate())," & _
                                    " [CreatedBy] [varchar](255) NULL," & _
                                    " [ModifiedBy] [varchar](255) NULL," & _
                           " PRIMARY KEY CLUSTERED " & _
                                    "( " & _
                                    "[Pk_SinistroCausaAcidente] ASC " & _
                                    ") ON [PRIMARY] " & _
                                    ") ON [PRIMARY]"
                ' Once the accident keys are added, SE_Sinistro.fk_SinistroCausaAcidente_Sinistro
                ' refers to Pk_SinistroCausaAcidente. No ON DELETE clause is given, so deleting a
                ' cause that an accident still uses fails.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "SE_SinistroLocalAcindente"
                ' LocalAcidente is nvarchar with its collation fixed to Latin1_General_CI_AS,
                ' which is case-insensitive and accent-sensitive. The other text columns take the
                ' database default. If that default differs, comparing this column with them needs
                ' an explicit COLLATE.
                strSql = "CREATE TABLE [dbo].[SE_SinistroLocalAcindente](" & _
                                "[Pk_SinistroLocalAcindente] [int] IDENTITY(1,1) NOT NULL," & _
                                " [LocalAcidente] [nvarchar](200) COLLATE Latin1_General_CI_AS NOT NULL," & _
                                " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroLocalAcindente_CreatedOn]  DEFAULT (getdate())," & _
                                " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroLocalAcindente_ModifiedOn]  DEFAULT (getdate())," & _
                                " [CreatedBy] [varchar](255) NULL," & _
                                " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                                "( " & _
                                "[Pk_SinistroLocalAcindente] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY]"
                ' LocalAcidente is NOT NULL without a default, so every insert must supply it,
                ' though an empty string passes. As nvarchar it holds Unicode text, at two bytes
                ' per character for most characters.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' LocalizacaoLesao is NOT NULL with no default, so each row must carry text; an empty
            ' string is accepted.
            Case "SE_SinistroLocalizacaoLesao"
                strSql = "CREATE TABLE [dbo].[SE_SinistroLocalizacaoLesao](" & _
                                "[Pk_SinistroLocalizacaoLesao] [int] IDENTITY(1,1) NOT NULL," & _
                                " [LocalizacaoLesao] [varchar](200) NOT NULL," & _
                                " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroLocalizacaoLesao_CreatedOn]  DEFAULT (getdate())," & _
                                " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroLocalizacaoLesao_ModifiedOn]  DEFAULT (getdate())," & _
                                " [CreatedBy] [varchar](255) NULL," & _
                                " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                                "( " & _
                                "[Pk_SinistroLocalizacaoLesao] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY]"
                ' The CREATE goes first because the third ALTER below makes SE_Sinistro refer to
                ' Pk_SinistroLocalizacaoLesao in this very table.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                ' Creating SE_SinistroLocalizacaoLesao is also the step that links the whole
                ' accident-insurance group with foreign keys. Each ALTER below names a table that
                ' must already exist. So SE_Sinistro, SE_SinistroCausaAcidente,
                ' SE_SinistroLocalAcindente, R_RequisicaoPorSinistro, SE_SinistroNormalDetalhes,
                ' SE_SinistroResponsabilidadeAcidente, R_FacturaDeRequisicaoPorSinistro,
                ' SE_SinistroAtropelamentoDetalhes and SE_SinistroAcompanhamentoAluno have to be
                ' created before this table is requested. These constraints are added nowhere else
                ' in this routine. They run once, on the call that creates this table. If the
                ' table already exists, the check at the top returns early and they are never
                ' added.
                strSql = "ALTER TABLE [dbo].[SE_Sinistro]  WITH NOCHECK ADD  CONSTRAINT [fk_SE_SinistroCausaAcidente_SE_Sinistro] FOREIGN KEY([fk_SinistroCausaAcidente_Sinistro]) " & _
                            "REFERENCES [dbo].[SE_SinistroCausaAcidente]([Pk_SinistroCausaAcidente])"
                ' This ALTER makes each accident's cause column refer to SE_SinistroCausaAcidente.
                ' Example: with causes 1 to 3 present, a later accident insert with
                ' fk_SinistroCausaAcidente_Sinistro 5 is rejected, while NULL or 2 is accepted.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' WITH NOCHECK above adds the key without checking rows already in SE_Sinistro.
                ' CHECK CONSTRAINT turns enforcement on for later inserts and updates, but it does
                ' not re-check existing rows, so SQL Server keeps the constraint marked as not
                ' trusted. Every NOCHECK/CHECK pair in this block and in the transport block works
                ' the same way.
                strSql = "ALTER TABLE [dbo].[SE_Sinistro] CHECK CONSTRAINT [fk_SE_SinistroCausaAcidente_SE_Sinistro]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_Sinistro]  WITH NOCHECK ADD  CONSTRAINT [fk_SE_SinistroLocalAcindente_SE_Sinistro] FOREIGN KEY([fk_SinistroLocalAcindente_Sinistro]) " & _
                            "REFERENCES [dbo].[SE_SinistroLocalAcindente]([Pk_SinistroLocalAcindente]) "
                ' No ON DELETE rule is named, so SQL Server applies NO ACTION: a place row that an
                ' accident still uses cannot be deleted.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_Sinistro] CHECK CONSTRAINT [fk_SE_SinistroLocalAcindente_SE_Sinistro] "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_Sinistro]  WITH NOCHECK ADD  CONSTRAINT [fk_SE_SinistroLocalizacaoLesao_SE_Sinistro] FOREIGN KEY([fk_SinistroLocalizacaoLesao_Sinistro]) " & _
                            "REFERENCES [dbo].[SE_SinistroLocalizacaoLesao]([Pk_SinistroLocalizacaoLesao])"
                ' This ALTER points at the table created earlier in this same case, so it can only
                ' succeed because that CREATE ran first.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_Sinistro] CHECK CONSTRAINT [fk_SE_SinistroLocalizacaoLesao_SE_Sinistro]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                ' Fk_RequisicaoPorSinistro_Sinistro defaults to 0, but the SE_Sinistro identity
                ' starts at 1. Once this key is checked, an insert that leaves the column out is
                ' rejected, so callers must pass an existing Pk_Sinistro.
                strSql = "ALTER TABLE [dbo].[R_RequisicaoPorSinistro]  WITH NOCHECK ADD  CONSTRAINT [fk_SE_Sinistro_R_RequisicaoPorSinistro] FOREIGN KEY([Fk_RequisicaoPorSinistro_Sinistro]) " & _
                            "REFERENCES [dbo].[SE_Sinistro]([Pk_Sinistro])"
                ' With NO ACTION as the default rule, an accident that still has requisitions
                ' cannot be deleted; its requisitions have to be removed first.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[R_RequisicaoPorSinistro] CHECK CONSTRAINT [fk_SE_Sinistro_R_RequisicaoPorSinistro]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                ' fk_SinistroNormalDetalhes_Sinistro is NOT NULL with a default of 0. Under this
                ' key, every detail row must name an existing Pk_Sinistro.
                strSql = "ALTER TABLE [dbo].[SE_SinistroNormalDetalhes]  WITH NOCHECK ADD  CONSTRAINT [fk_SE_Sinistro_SE_SinistroNormalDetalhes] FOREIGN KEY([fk_SinistroNormalDetalhes_Sinistro]) " & _
                            "REFERENCES [dbo].[SE_Sinistro]([Pk_Sinistro]) "
                ' Normal-detail rows likewise block deletion of the accident they name until they
                ' are removed.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_SinistroNormalDetalhes] CHECK CONSTRAINT [fk_SE_Sinistro_SE_SinistroNormalDetalhes] "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_SinistroNormalDetalhes]  WITH NOCHECK ADD  CONSTRAINT [fk_SE_SinistroResponsabilidadeAcidente_SE_SinistroNormalDetalhes] FOREIGN KEY([fk_SinistroResponsabilidadeAcidente_Sinistro]) " & _
                            "REFERENCES [dbo].[SE_SinistroResponsabilidadeAcidente]([Pk_SinistroResponsabilidadeAcidente]) "
                ' fk_SinistroResponsabilidadeAcidente_Sinistro is nullable, so a detail row with
                ' no responsibility value passes this key, while a non-NULL value must match an
                ' existing Pk_SinistroResponsabilidadeAcidente.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_SinistroNormalDetalhes] CHECK CONSTRAINT [fk_SE_SinistroResponsabilidadeAcidente_SE_SinistroNormalDetalhes]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                ' Each invoice row must point at an existing Pk_RequisicaoPorSinistro. The
                ' column's default of 0 matches no identity value.
                strSql = "ALTER TABLE [dbo].[R_FacturaDeRequisicaoPorSinistro]  WITH NOCHECK ADD  CONSTRAINT [fk_R_RequisicaoPorSinistro_R_FacturaDeRequisicaoPorSinistro] FOREIGN KEY([Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro]) " & _
                            "REFERENCES [dbo].[R_RequisicaoPorSinistro]([Pk_RequisicaoPorSinistro]) "
                ' Together these keys fix a deletion order. Example: to delete accident 7, which
                ' has requisition 12 with invoice 30 and one normal-detail row, remove invoice 30
                ' first, then requisition 12 and the detail row, and only then accident 7. Any
                ' other order fails on a reference.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[R_FacturaDeRequisicaoPorSinistro] CHECK CONSTRAINT [fk_R_RequisicaoPorSinistro_R_FacturaDeRequisicaoPorSinistro]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                ' Like the normal-detail table, each run-over detail row must name an existing
                ' Pk_Sinistro. Its own default of 0 is rejected here.
                strSql = "ALTER TABLE [dbo].[SE_SinistroAtropelamentoDetalhes]  WITH NOCHECK ADD  CONSTRAINT [fk_SE_Sinistro_SE_SinistroAtropelamentoDetalhes] FOREIGN KEY([fk_SinistroAtropelamentoDetalhes_Sinistro]) " & _
                            "REFERENCES [dbo].[SE_Sinistro]([Pk_Sinistro]) "
                ' The same deletion rule applies to this detail table: its rows must be removed
                ' before the accident they name.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_SinistroAtropelamentoDetalhes] CHECK CONSTRAINT [fk_SE_Sinistro_SE_SinistroAtropelamentoDetalhes] "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_SinistroAtropelamentoDetalhes]  WITH NOCHECK ADD  CONSTRAINT [fk_SE_SinistroAcompanhamentoAluno_SE_SinistroAtropelamentoDetalhes] FOREIGN KEY([fk_SinistroAcompanhamentoAluno_Sinistro]) " & _
                            "REFERENCES [dbo].[SE_SinistroAcompanhamentoAluno]([Pk_SinistroAcompanhamentoAluno]) "
                ' SE_SinistroAcompanhamentoAluno must exist when this ALTER runs. With no ON
                ' DELETE rule, an accompaniment row that a detail row still uses cannot be
                ' deleted.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[SE_SinistroAtropelamentoDetalhes] CHECK CONSTRAINT [fk_SE_SinistroAcompanhamentoAluno_SE_SinistroAtropelamentoDetalhes]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' This case sends nineteen statements in all, one CREATE and nine ADD/CHECK pairs,
                ' before it reaches Return True.
                Exit Select

            Case "SE_Sinistro"
                ' The three fk_Sinistro lookup columns are nullable. A NULL passes the foreign
                ' keys added with SE_SinistroLocalizacaoLesao, so an accident can be saved without
                ' a place, cause or injury location. DescricaoSinistro,
                ' ParecerEstabelecimentoEnsino, Hospital, Turma and ProcessoConcluido are NOT NULL
                ' with no default, so every insert must give them; an empty string is accepted for
                ' the text columns. FK_Aluno defaults to 0 and has no foreign key.
                strSql = "CREATE TABLE [dbo].[SE_Sinistro](" & _
                            "[Pk_Sinistro] [int] IDENTITY(1,1) NOT NULL," & _
                            " [Numero] [int] NOT NULL CONSTRAINT [DF_SE_Sinistro_Numero]  DEFAULT (0)," & _
                            " [DataHora] [datetime] NOT NULL," & _
                            " [fk_SinistroLocalAcindente_Sinistro] [int] NULL," & _
                            " [fk_SinistroCausaAcidente_Sinistro] [int] NULL," & _
                            " [DescricaoSinistro] [varchar](2000) NOT NULL," & _
                            " [ParecerEstabelecimentoEnsino] [varchar](2000) NOT NULL," & _
                            " [fk_SinistroLocalizacaoLesao_Sinistro] [int] NULL," & _
                            " [Hospital] [varchar](200) NOT NULL," & _
                            " [FK_Aluno] [int] NOT NULL CONSTRAINT [DF_SE_Sinistro_FK_Aluno]  DEFAULT (0)," & _
                            " [Atropelamento] [bit] NOT NULL CONSTRAINT [DF_SE_Sinistro_Atropelamento]  DEFAULT (0)," & _
                            " [ProcessoConcluido] [bit] NOT NULL," & _
                            " [Ano] [varchar](10) NULL," & _
                            " [Turma] [varchar](100) NOT NULL," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_Sinistro_CreatedOn]  DEFAULT (getdate())," & _
                            " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_Sinistro_ModifiedOn]  DEFAULT (getdate())," & _
                            " [CreatedBy] [varchar](255) NULL," & _
                            " [ModifiedBy] [varchar](255) NULL," & _
                                " [Fk_Coordenador] [int] NULL," & _
                                " [DataEncerramento] [datetime] NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                            "( " & _
                            "[Pk_Sinistro] ASC " & _
                            ") ON [PRIMARY] ) ON [PRIMARY]"
                ' Numero defaults to 0 and the statement declares no unique constraint on it, so
                ' accidents inserted without a number all share 0. Atropelamento also defaults to
                ' 0, so it is stored as false unless the insert sets it.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' Data is NOT NULL with no default, so every requisition must carry a date. Numero
            ' defaults to 0, and no unique constraint is declared on it.
            Case "R_RequisicaoPorSinistro"
                strSql = "CREATE TABLE [dbo].[R_RequisicaoPorSinistro](" & _
                            "[Pk_RequisicaoPorSinistro] [int] IDENTITY(1,1) NOT NULL," & _
                            " [Data] [datetime] NOT NULL," & _
                            " [Numero] [int] NOT NULL CONSTRAINT [DF_R_RequisicaoPorSinistro_Numero]  DEFAULT (0)," & _
                            " [Fk_RequisicaoPorSinistro_Sinistro] [int] NOT NULL CONSTRAINT [DF_R_RequisicaoPorSinistro_Fk_RequisicaoPorSinistro_Sinistro]  DEFAULT (0)," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_R_RequisicaoPorSinistro_CreatedOn]  DEFAULT (getdate())," & _
                                " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_R_RequisicaoPorSinistro_ModifiedOn]  DEFAULT (getdate())," & _
                                " [CreatedBy] [varchar](255) NULL," & _
                                " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                            " ( " & _
                            "[Pk_RequisicaoPorSinistro] ASC " & _
                            ") ON [PRIMARY] " & _
                            ") ON [PRIMARY]"
                ' Fk_RequisicaoPorSinistro_Sinistro gets its foreign key only in the
                ' SE_SinistroLocalizacaoLesao case. Until that case runs, a requisition with the
                ' default 0 is accepted.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "R_FacturaDeRequisicaoPorSinistro"
                ' NumeroDocumentoGeral is nullable with a default of 0. The 0 applies only when an
                ' insert leaves the column out; an explicit NULL is stored as NULL.
                strSql = "CREATE TABLE [dbo].[R_FacturaDeRequisicaoPorSinistro](" & _
                            "[Pk_FacturaDeRequisicaoPorSinistro] [int] IDENTITY(1,1) NOT NULL," & _
                            " [Numero] [varchar](200) NOT NULL," & _
                            " [Discriminacao] [varchar](200) NOT NULL," & _
                            " [Valor] [float] NOT NULL CONSTRAINT [DF_R_FacturaDeRequisicaoPorSinistro_Valor]  DEFAULT (0)," & _
                            " [Comparticipacao] [float] NOT NULL CONSTRAINT [DF_R_FacturaDeRequisicaoPorSinistro_Comparticipacao]  DEFAULT (0)," & _
                            " [NumeroDocumentoGeral] [int] NULL CONSTRAINT [DF_R_FacturaDeRequisicaoPorSinistro_NumeroDocumentoGeral]  DEFAULT (0)," & _
                            " [DataPagamento] [datetime] NULL," & _
                            " [Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro] [int] NOT NULL CONSTRAINT [DF_R_FacturaDeRequisicaoPorSinistro_Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro]  DEFAULT (0)," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_R_FacturaDeRequisicaoPorSinistro_CreatedOn]  DEFAULT (getdate())," & _
                                " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_R_FacturaDeRequisicaoPorSinistro_ModifiedOn]  DEFAULT (getdate())," & _
                                " [CreatedBy] [varchar](255) NULL," & _
                                " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                            " ( " & _
                            "[Pk_FacturaDeRequisicaoPorSinistro] ASC " & _
                            ") ON [PRIMARY] " & _
                            ") ON [PRIMARY]"
                ' Numero is VARCHAR(200) here but INT in the requisition table, so the two cannot
                ' be compared without a conversion. Valor and Comparticipacao are FLOAT with a
                ' default of 0, and the statement does not check that Comparticipacao stays within
                ' Valor.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' AcompanhamentoAluno is NOT NULL without a default, so each lookup row must carry
            ' text.
            Case "SE_SinistroAcompanhamentoAluno"
                strSql = "CREATE TABLE [dbo].[SE_SinistroAcompanhamentoAluno](" & _
                                "[Pk_SinistroAcompanhamentoAluno] [int] IDENTITY(1,1) NOT NULL," & _
                                " [AcompanhamentoAluno] [varchar](200) NOT NULL," & _
                                " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroAcompanhamentoAluno_CreatedOn]  DEFAULT (getdate())," & _
                                 " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroAcompanhamentoAluno_ModifiedOn]  DEFAULT (getdate())," & _
                                " [CreatedBy] [varchar](255) NULL," & _
                                " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                                "( " & _
                                "[Pk_SinistroAcompanhamentoAluno] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "SE_SinistroAtropelamentoDetalhes"
                ' Every descriptive column here is NOT NULL with no default. The three witness
                ' slots are fixed, so a missing witness must be written as empty strings.
                ' fk_SinistroAcompanhamentoAluno_Sinistro may be NULL and still pass its foreign
                ' key.
                strSql = "CREATE TABLE [dbo].[SE_SinistroAtropelamentoDetalhes](" & _
                                    "[Pk_SinistroAtropelamentoDetalhes] [int] IDENTITY(1,1) NOT NULL," & _
                                    " [fk_SinistroAtropelamentoDetalhes_Sinistro] [int] NOT NULL CONSTRAINT [DF_SE_SinistroAtropelamentoDetalhes_fk_SinistroAtropelamentoDetalhes_Sinistro]  DEFAULT (0)," & _
                                    " [EntidadeRegistouOcorrencia] [varchar](200) NOT NULL," & _
                                    " [fk_SinistroAcompanhamentoAluno_Sinistro] [int] NULL," & _
                                    " [TipoLesaoProvavel] [varchar](200) NOT NULL," & _
                                    " [NomeAtropelante] [varchar](200) NOT NULL," & _
                                    " [EstadoCivilAtropelante] [varchar](200) NOT NULL," & _
                                    " [EnderecoAtropelante] [varchar](400) NOT NULL," & _
                                    " [ProfissaoAtropelante] [varchar](200) NOT NULL," & _
                                    " [NumeroLicencaConducaoAtropelante] [varchar](50) NOT NULL," & _
                                    " [EmissorLicencaConducaoAtropelante] [varchar](50) NOT NULL," & _
                                    " [MatriculaVeiculoAtropelante] [varchar](50) NOT NULL," & _
                                    " [TipoVeiculoAtropelante] [varchar](200) NOT NULL," & _
                                    " [DanosNoVeiculo] [varchar](200) NOT NULL," & _
                                    " [NomeProprietarioVeiculo] [varchar](200) NOT NULL," & _
                                    " [EnderecoProprietarioVeiculo] [varchar](400) NOT NULL," & _
                                    " [CompanhiaSegurosVeiculo] [varchar](200) NOT NULL," & _
                                    " [NumeroApoliceVeiculo] [varchar](50) NOT NULL," & _
                                    " [Testemunha1Nome] [varchar](200) NOT NULL," & _
                                    " [Testemunha1Profissao] [varchar](200) NOT NULL," & _
                                    " [Testemunha1Morada] [varchar](400) NOT NULL," & _
                                    " [Testemunha2Nome] [varchar](200) NOT NULL," & _
                                    " [Testemunha2Profissao] [varchar](200) NOT NULL," & _
                                    " [Testemunha2Morada] [varchar](400) NOT NULL," & _
                                    " [Testemunha3Nome] [varchar](200) NOT NULL," & _
                                    " [Testemunha3Profissao] [varchar](200) NOT NULL," & _
                                    " [Testemunha3Morada] [varchar](400) NOT NULL," & _
                                    " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroAtropelamentoDetalhes_CreatedOn]  DEFAULT (getdate())," & _
                                    " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroAtropelamentoDetalhes_ModifiedOn]  DEFAULT (getdate())," & _
                                    " [CreatedBy] [varchar](255) NULL," & _
                                    " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                                " ( " & _
                                    "[Pk_SinistroAtropelamentoDetalhes] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY]"
                ' Because all these columns are NOT NULL, one insert has to supply twenty-four
                ' varchar values besides the accident key. Leaving any one out fails the whole
                ' statement.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            ' ResponsabilidadeAcidente is NOT NULL with no default. Once the accident keys exist,
            ' SE_SinistroNormalDetalhes refers to rows here, and a row still in use cannot be
            ' deleted.
            Case "SE_SinistroResponsabilidadeAcidente"
                strSql = "CREATE TABLE [dbo].[SE_SinistroResponsabilidadeAcidente](" & _
                                    "[Pk_SinistroResponsabilidadeAcidente] [int] IDENTITY(1,1) NOT NULL," & _
                                    " [ResponsabilidadeAcidente] [varchar](200) NOT NULL," & _
                                    " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroResponsabilidadeAcidente_CreatedOn]  DEFAULT (getdate())," & _
                                    " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroResponsabilidadeAcidente_ModifiedOn]  DEFAULT (getdate())," & _
                                    " [CreatedBy] [varchar](255) NULL," & _
                                    " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                                " ( " & _
                                    "[Pk_SinistroResponsabilidadeAcidente] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                Exit Select

            Case "SE_SinistroNormalDetalhes"
                ' HorarioInicio and HorarioFim are varchar, so sorting or comparing them orders
                ' them as text, not as times. fk_SinistroResponsabilidadeAcidente_Sinistro may be
                ' NULL. fk_SinistroNormalDetalhes_Sinistro must name an existing accident once the
                ' keys are added.
                strSql = "CREATE TABLE [dbo].[SE_SinistroNormalDetalhes](" & _
                            "[Pk_SinistroNormalDetalhes] [int] IDENTITY(1,1) NOT NULL," & _
                            " [fk_SinistroNormalDetalhes_Sinistro] [int] NOT NULL CONSTRAINT [DF_SE_SinistroNormalDetalhes_fk_SinistroNormalDetalhes_Sinistro]  DEFAULT (0)," & _
                            " [HorarioInicio] [varchar](200) NOT NULL," & _
                            " [HorarioFim] [varchar](200) NOT NULL," & _
                            " [DistanciaEscolaCasa] [int] NOT NULL CONSTRAINT [DF_SE_SinistroNormalDetalhes_DistanciaEscolaCasa]  DEFAULT (0)," & _
                            " [ProfessorResponsavelPresente] [bit] NOT NULL CONSTRAINT [DF_SE_SinistroNormalDetalhes_ProfessorResponsavelPresente]  DEFAULT (0)," & _
                            " [fk_SinistroResponsabilidadeAcidente_Sinistro] [int] NULL," & _
                            " [NomeTestemunhas] [varchar](400) NOT NULL," & _
                            " [ProfessorTestemunhou] [bit] NOT NULL CONSTRAINT [DF_SE_SinistroNormalDetalhes_ProfessorTestemunhou]  DEFAULT (0)," & _
                            " [AlunoTestemunhou] [bit] NOT NULL CONSTRAINT [DF_SE_SinistroNormalDetalhes_AlunoTestemunhou]  DEFAULT (0)," & _
                            " [OutroTestemunhou] [bit] NOT NULL CONSTRAINT [DF_SE_SinistroNormalDetalhes_OutroTestemunhou]  DEFAULT (0)," & _
                            " [LocalTratamento] [varchar](200) NOT NULL," & _
                            " [Transgressao] [bit] NOT NULL CONSTRAINT [DF_SE_SinistroNormalDetalhes_Transgressao]  DEFAULT (0)," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroNormalDetalhes_CreatedOn]  DEFAULT (getdate())," & _
                            " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_SE_SinistroNormalDetalhes_ModifiedOn]  DEFAULT (getdate())," & _
                            " [CreatedBy] [varchar](255) NULL," & _
                            " [ModifiedBy] [varchar](255) NULL," & _
                         " PRIMARY KEY CLUSTERED " & _
                            " ( " & _
                                "[Pk_SinistroNormalDetalhes] ASC " & _
                            ") ON [PRIMARY] " & _
                            ") ON [PRIMARY]"
                ' NomeTestemunhas and LocalTratamento are NOT NULL with no default, so every
                ' insert must supply them. The five flag columns default to 0, so a row that
                ' leaves them out records every flag as false. DistanciaEscolaCasa is an INT, and
                ' the statement names no unit.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            ' Nome is NOT NULL with no default. Once the transport keys are added with
            ' T_MesOperacional, a company that a circuit still names cannot be deleted.
            Case "T_Empresa"
                strSql = "CREATE TABLE [dbo].[T_Empresa](" & _
                            "[Pk_Empresa] [int] IDENTITY(1,1) NOT NULL," & _
                            " [Nome] [varchar](200) NOT NULL," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_T_Empresa_CreatedOn]  DEFAULT (getdate())," & _
                            " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_T_Empresa_ModifiedOn]  DEFAULT (getdate())," & _
                            " [CreatedBy] [varchar](255) NULL," & _
                            " [ModifiedBy] [varchar](255) NULL," & _
                            " PRIMARY KEY CLUSTERED " & _
                            " ( " & _
                                "[Pk_Empresa] ASC " & _
                            ") ON [PRIMARY] " & _
                            ") ON [PRIMARY]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            ' NomeCircuito is NOT NULL with no default. Once the transport keys exist, a circuit
            ' type that a T_DetalhesCircuito row still names cannot be deleted.
            Case "T_TipoCircuito"
                strSql = "CREATE TABLE [dbo].[T_TipoCircuito](" & _
                                "[Pk_TipoCircuito] [int] IDENTITY(1,1) NOT NULL," & _
                                " [NomeCircuito] [varchar](200) NOT NULL," & _
                                " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_T_TipoCircuito_CreatedOn]  DEFAULT (getdate())," & _
                                " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_T_TipoCircuito_ModifiedOn]  DEFAULT (getdate())," & _
                                " [CreatedBy] [varchar](255) NULL," & _
                                " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                                " ( " & _
                                    "[Pk_TipoCircuito] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "T_DetalhesCircuito"
                ' The foreign keys for Fk_Empresa and Fk_TipoCircuito are not added here. They are
                ' added when T_MesOperacional is created.
                strSql = "CREATE TABLE [dbo].[T_DetalhesCircuito](" & _
                            "[Pk_DetalhesCircuito] [int] IDENTITY(1,1) NOT NULL," & _
                            " [Numero] [int] NOT NULL CONSTRAINT [DF_T_DetalhesCircuito_Numero]  DEFAULT (0)," & _
                            " [Percurso] [varchar](200) NOT NULL," & _
                            " [TipoVeiculo] [varchar](200) NOT NULL," & _
                            " [Lotacao] [int] NOT NULL CONSTRAINT [DF_T_DetalhesCircuito_Lotacao]  DEFAULT (0)," & _
                            " [Fk_Empresa] [int] NOT NULL CONSTRAINT [DF_T_DetalhesCircuito_Fk_Empresa]  DEFAULT (0)," & _
                            " [Fk_TipoCircuito] [int] NOT NULL CONSTRAINT [DF_T_DetalhesCircuito_Fk_TipoCircuito]  DEFAULT (0)," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_T_DetalhesCircuito_CreatedOn]  DEFAULT (getdate())," & _
                            " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_T_DetalhesCircuito_ModifiedOn]  DEFAULT (getdate())," & _
                            " [CreatedBy] [varchar](255) NULL," & _
                            " [ModifiedBy] [varchar](255) NULL," & _
                            " PRIMARY KEY CLUSTERED ( " & _
                            "[Pk_DetalhesCircuito] ASC " & _
                            ") ON [PRIMARY] " & _
                            ") ON [PRIMARY]"
                ' Percurso and TipoVeiculo are NOT NULL with no default. Numero and Lotacao
                ' default to 0, and no unique constraint is declared on Numero.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            ' TarifaMenosQue12 and TarifaMaiorOuIgaulA12 are two FLOAT fares per row, both
            ' defaulting to 0, so a row inserted without fares stores both as 0. Codigo defaults
            ' to 0 and has no unique constraint.
            Case "T_DetalhesLocalidade"
                strSql = "CREATE TABLE [dbo].[T_DetalhesLocalidade](" & _
                            "[Pk_DetalhesLocalidade] [int] IDENTITY(1,1) NOT NULL," & _
                            " [Codigo] [int] NOT NULL CONSTRAINT [DF_T_DetalhesLocalidade_Codigo]  DEFAULT (0)," & _
                            " [Localidade] [varchar](200) NOT NULL," & _
                            " [TarifaMenosQue12] [float] NOT NULL CONSTRAINT [DF_T_DetalhesLocalidade_TarifaMenosQue12]  DEFAULT (0)," & _
                            " [TarifaMaiorOuIgaulA12] [float] NOT NULL CONSTRAINT [DF_T_DetalhesLocalidade_TarifaMaiorOuIgaulA12]  DEFAULT (0)," & _
                            " [Turma] [varchar](200) NOT NULL," & _
                            " [AnoLectivo] [int] NOT NULL CONSTRAINT [DF_T_DetalhesLocalidade_AnoLectivo]  DEFAULT (0)," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_T_DetalhesLocalidade_CreatedOn]  DEFAULT (getdate())," & _
                            " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_T_DetalhesLocalidade_ModifiedOn]  DEFAULT (getdate())," & _
                            " [CreatedBy] [varchar](255) NULL," & _
                            " [ModifiedBy] [varchar](255) NULL," & _
                            " PRIMARY KEY CLUSTERED " & _
                            " ( " & _
                            "[Pk_DetalhesLocalidade] ASC " & _
                            ") ON [PRIMARY] " & _
                            ") ON [PRIMARY]"
                ' Localidade and Turma are NOT NULL with no default. AnoLectivo defaults to 0 when
                ' an insert leaves it out.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            ' Mes, Ano and NDias default to 0, and the statement adds no check that Mes lies in 1
            ' to 12 or that NDias fits the month. Activo defaults to 0, and with no unique
            ' constraint several months can be marked active at once.
            Case "T_MesOperacional"
                strSql = "CREATE TABLE [dbo].[T_MesOperacional](" & _
                            "[Pk_MesOperacional] [int] IDENTITY(1,1) NOT NULL," & _
                            " [NDias] [int] NOT NULL CONSTRAINT [DF_T_MesOperacional_NDias]  DEFAULT (0)," & _
                            " [Mes] [int] NOT NULL CONSTRAINT [DF_T_MesOperacional_Mes]  DEFAULT (0)," & _
                            " [Ano] [int] NOT NULL CONSTRAINT [DF_T_MesOperacional_Ano]  DEFAULT (0)," & _
                            " [Activo] [bit] NOT NULL CONSTRAINT [DF_T_MesOperacional_Activo]  DEFAULT (0)," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_T_MesOperacional_CreatedOn]  DEFAULT (getdate())," & _
                            " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_T_MesOperacional_ModifiedOn]  DEFAULT (getdate())," & _
                            " [CreatedBy] [varchar](255) NULL," & _
                            " [ModifiedBy] [varchar](255) NULL," & _
                            " PRIMARY KEY CLUSTERED " & _
                            " ( " & _
                            "[Pk_MesOperacional] ASC " & _
                            ") ON [PRIMARY] " & _
                            ") ON [PRIMARY]"
                ' This table is created first because two of the ALTERs below refer to
                ' Pk_MesOperacional in it.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                ' Creating T_MesOperacional is also the step that links the transport tables.
                ' T_SenhaPassCircuito, T_DetalhesCircuito, T_Empresa, T_TipoCircuito,
                ' T_SenhaPassCarreiraPublica and T_DetalhesLocalidade must already exist, or the
                ' ALTERs that name them fail. As with the accident block, these keys are added
                ' only on the call that creates T_MesOperacional. A database that already has
                ' T_MesOperacional never gets them from here.
                strSql = "ALTER TABLE [dbo].[T_SenhaPassCircuito]  WITH NOCHECK ADD  CONSTRAINT [fk_T_DetalhesCircuito_T_SenhaPassCircuito] FOREIGN KEY([Fk_DetalhesCircuito]) " & _
                            "REFERENCES [dbo].[T_DetalhesCircuito]([Pk_DetalhesCircuito]) "
                ' After this key, each pass row's Fk_DetalhesCircuito must match a
                ' Pk_DetalhesCircuito. Example: with circuits 1 and 2 present, a later pass insert
                ' that names circuit 3, or leaves the column at its default 0, is refused.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[T_SenhaPassCircuito] CHECK CONSTRAINT [fk_T_DetalhesCircuito_T_SenhaPassCircuito]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[T_SenhaPassCircuito]  WITH NOCHECK ADD  CONSTRAINT [fk_T_MesOperacional_T_SenhaPassCircuito] FOREIGN KEY([Fk_MesOperacional]) " & _
                            "REFERENCES [dbo].[T_MesOperacional]([Pk_MesOperacional]) "
                ' No ON DELETE rule is given, so a month that still has pass rows cannot be
                ' deleted until those passes are removed or moved to another month.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[T_SenhaPassCircuito] CHECK CONSTRAINT [fk_T_MesOperacional_T_SenhaPassCircuito]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                ' Fk_Empresa and Fk_TipoCircuito default to 0, and identity keys start at 1. Once
                ' these keys are checked, a circuit row must name an existing company and circuit
                ' type.
                strSql = "ALTER TABLE [dbo].[T_DetalhesCircuito]  WITH NOCHECK ADD  CONSTRAINT [fk_T_Empresa_T_DetalhesCircuito] FOREIGN KEY([Fk_Empresa]) " & _
                            "REFERENCES [dbo].[T_Empresa]([Pk_Empresa]) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[T_DetalhesCircuito] CHECK CONSTRAINT [fk_T_Empresa_T_DetalhesCircuito]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[T_DetalhesCircuito]  WITH NOCHECK ADD  CONSTRAINT [fk_T_TipoCircuito_T_DetalhesCircuito] FOREIGN KEY([Fk_TipoCircuito]) " & _
                            "REFERENCES [dbo].[T_TipoCircuito]([Pk_TipoCircuito])"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[T_DetalhesCircuito] CHECK CONSTRAINT [fk_T_TipoCircuito_T_DetalhesCircuito]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                ' Fk_DetalhesLocalidade and Fk_MesOperacional are NOT NULL with a default of 0.
                ' After these checks, each pass row must point at existing rows in both tables.
                strSql = "ALTER TABLE [dbo].[T_SenhaPassCarreiraPublica]  WITH NOCHECK ADD  CONSTRAINT [fk_T_DetalhesLocalidade_T_SenhaPassCarreiraPublica] FOREIGN KEY([Fk_DetalhesLocalidade]) " & _
                            "REFERENCES [dbo].[T_DetalhesLocalidade]([Pk_DetalhesLocalidade]) "
                ' Once this key is in place, a locality that a public-route pass still names
                ' cannot be deleted.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[T_SenhaPassCarreiraPublica] CHECK CONSTRAINT [fk_T_DetalhesLocalidade_T_SenhaPassCarreiraPublica]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[T_SenhaPassCarreiraPublica]  WITH NOCHECK ADD  CONSTRAINT [fk_T_MesOperacional_T_SenhaPassCarreiraPublica] FOREIGN KEY([Fk_MesOperacional]) " & _
                            "REFERENCES [dbo].[T_MesOperacional]([Pk_MesOperacional]) "
                ' This second key on T_SenhaPassCarreiraPublica points at the month table created
                ' at the start of this case, so both pass tables depend on the same month rows.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                strSql = "ALTER TABLE [dbo].[T_SenhaPassCarreiraPublica] CHECK CONSTRAINT [fk_T_MesOperacional_T_SenhaPassCarreiraPublica]"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)

                ' This case sends thirteen statements, the CREATE and six ADD/CHECK pairs, before
                ' it reaches Return True.
                Exit Select
            Case "T_SenhaPassCarreiraPublica"
                ' The keys on Fk_DetalhesLocalidade and Fk_MesOperacional are added when
                ' T_MesOperacional is created, not here.
                strSql = "CREATE TABLE [dbo].[T_SenhaPassCarreiraPublica](" & _
                            "[Pk_SenhaPassCarreiraPublica] [int] IDENTITY(1,1) NOT NULL," & _
                            " [Fk_Aluno] [int] NOT NULL CONSTRAINT [DF_T_SenhaPassCarreiraPublica_Fk_Aluno]  DEFAULT (0)," & _
                            " [AnoLectivo] [int] NOT NULL CONSTRAINT [DF_T_SenhaPassCarreiraPublica_AnoLectivo]  DEFAULT (0)," & _
                            " [Ano] [varchar](50) NOT NULL," & _
                            " [Turma] [varchar](200) NOT NULL," & _
                            " [ValorPagoPeloAluno] [float] NOT NULL CONSTRAINT [DF_T_SenhaPassCarreiraPublica_ValorPagoPeloAluno]  DEFAULT (0)," & _
                            " [Fk_DetalhesLocalidade] [int] NOT NULL CONSTRAINT [DF_T_SenhaPassCarreiraPublica_Fk_DetalhesLocalidade]  DEFAULT (0)," & _
                            " [Fk_MesOperacional] [int] NOT NULL CONSTRAINT [DF_T_SenhaPassCarreiraPublica_Fk_MesOperacional]  DEFAULT (0)," & _
                            " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_T_SenhaPassCarreiraPublica_CreatedOn]  DEFAULT (getdate())," & _
                            " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_T_SenhaPassCarreiraPublica_ModifiedOn]  DEFAULT (getdate())," & _
                            " [CreatedBy] [varchar](255) NULL," & _
                            " [ModifiedBy] [varchar](255) NULL," & _
                            " PRIMARY KEY CLUSTERED " & _
                            " ( " & _
                            "[Pk_SenhaPassCarreiraPublica] ASC " & _
                            ") ON [PRIMARY] " & _
                            ") ON [PRIMARY]"
                ' Ano is VARCHAR(50) and AnoLectivo is INT, so the two year fields in one row hold
                ' different kinds of value. Fk_Aluno defaults to 0 and has no foreign key, so its
                ' value is never checked.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "T_SenhaPassCircuito"
                ' The keys on Fk_DetalhesCircuito and Fk_MesOperacional are added when
                ' T_MesOperacional is created. Until then, the default of 0 is accepted.
                strSql = "CREATE TABLE [dbo].[T_SenhaPassCircuito](" & _
                                "[Pk_SenhaPassCircuito] [int] IDENTITY(1,1) NOT NULL," & _
                                " [Fk_Aluno] [int] NOT NULL CONSTRAINT [DF_T_SenhaPassCircuito_Fk_Aluno]  DEFAULT (0)," & _
                                " [AnoLectivo] [int] NOT NULL CONSTRAINT [DF_T_SenhaPassCircuito_AnoLectivo]  DEFAULT (0)," & _
                                " [Ano] [varchar](50) NOT NULL," & _
                                " [Turma] [varchar](200) NOT NULL," & _
                                " [Fk_DetalhesCircuito] [int] NOT NULL CONSTRAINT [DF_T_SenhaPassCircuito_Fk_DetalhesCircuito]  DEFAULT (0)," & _
                                " [Fk_MesOperacional] [int] NOT NULL CONSTRAINT [DF_T_SenhaPassCircuito_Fk_MesOperacional]  DEFAULT (0)," & _
                                " [CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_T_SenhaPassCircuito_CreatedOn]  DEFAULT (getdate())," & _
                                " [ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_T_SenhaPassCircuito_ModifiedOn]  DEFAULT (getdate())," & _
                                " [CreatedBy] [varchar](255) NULL," & _
                                " [ModifiedBy] [varchar](255) NULL," & _
                                " PRIMARY KEY CLUSTERED " & _
                                " ( " & _
                                "[Pk_SenhaPassCircuito] ASC " & _
                                ") ON [PRIMARY] " & _
                                ") ON [PRIMARY]"
                ' The same split holds here: Ano is text, AnoLectivo is an INT defaulting to 0,
                ' and Fk_Aluno has no foreign key.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "T_TipoTransporte"
                ' Seeded by CriaTiposTransportes right after creation, so its rows exist only when
                ' this call created the table.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoTransporte INT IDENTITY PRIMARY KEY, Designacao VARCHAR(50) NULL, Cod_MISI INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ' Cod_MISI is a nullable INT with no unique constraint, so two transport types can
                ' share a code, and a lookup by it can return several rows.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                CriaTiposTransportes()

            ' The case above ends without Exit Select. Visual Basic cases never fall through, so
            ' T_TipoTransporte still stops at the end of its own block and returns True. The same
            ' holds for the other cases with no Exit Select.
            Case "T_GestorTransporte"
                ' FK_Utilizador is a plain nullable INT. Nothing stops two managers from naming
                ' the same user, or one user from appearing under several schools.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_GestorTransporte INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Nome VARCHAR(255) NULL, FK_Utilizador INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "T_LocalEntrada"
                ' FK_Freguesia is an INT with no constraint. Designacao is free text of up to 255
                ' characters, and the same designation can be stored twice for one school.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_LocalEntrada INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Designacao VARCHAR(255) NULL, FK_Freguesia INT NULL, Activo BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "T_FichaTransporte"
                ' MatriculaNoBasico, MatriculaNoProfissional and MatriculaNoEFA are three
                ' independent nullable BITs; no constraint stops more than one being set or all
                ' being NULL. IdadeAluno is a stored number, not derived from a date, so it keeps
                ' the value that was written.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_FichaTransporte INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoLectivo INT NULL, FK_Aluno INT NULL, FK_Matricula INT NULL, FK_AnoEscolar INT NULL, FK_Turma INT NULL, NomeTurma VARCHAR(100) NULL, IdadeAluno INT NULL, MatriculaNoBasico BIT NULL, MatriculaNoProfissional BIT NULL, MatriculaNoEFA BIT NULL, FK_GestorTransporte INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "T_Passe"
                ' ValorTotalPasse, PercentagemPagar and ValorAPagar are stored separately, with no
                ' computed column. Example: a total of 30 and a percentage of 50 do not make the
                ' database store 15; whoever writes the row must compute ValorAPagar.
                ' RequisitaPasseMesSeguinte is an INT here, while T_PasseTipoPasseTransportadora
                ' has a BIT column RequisitaMesSeguinte.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Passe INT IDENTITY PRIMARY KEY, FK_FichaTransporte INT NULL, Mes INT NULL, ValorTotalPasse FLOAT NULL, PercentagemPagar FLOAT NULL, ValorAPagar FLOAT NULL, LevantouPasseNoMes BIT NULL, RequisitaPasseMesSeguinte INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "T_PasseTipoPasse"
                ' NumeroPasse is VARCHAR(50), so leading zeros are kept, and sorting by it orders
                ' as text: '10' comes before '9'.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_PasseTipoPasse INT IDENTITY PRIMARY KEY, FK_Passe INT NULL, FK_TipoPasse INT NULL, NumeroPasse VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "T_PasseTipoPasseTransportadora"
                ' The same rule applies here: the database does not compute ValorPagar from
                ' ValorPasse and PercentagemPasse, so the writer must keep all three in step.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_PasseTipoPasseTransportadora INT IDENTITY PRIMARY KEY, FK_PasseTipoPasse INT NULL, FK_Transportadora INT NULL, ValorPasse FLOAT NULL, PercentagemPasse FLOAT NULL, ValorPagar FLOAT NULL, LevantouPasse BIT NULL, RequisitaMesSeguinte BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "T_TipoPasse"
                ' Tipo is an INT kept beside the identity key, so lookups by Tipo depend on
                ' whatever Tipo values are stored, not on PK_TipoPasse.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoPasse INT IDENTITY PRIMARY KEY, Tipo INT NULL, Descricao VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                CriaTiposPasses()

            Case "T_TipoBilhete"
                ' PrecoUnitario and PrecoCarteira are FLOAT, and CarteiraActiva is a nullable BIT.
                ' No unique constraint is declared on school, year and Tipo, so two ticket types
                ' with the same Tipo can coexist in one year.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoBilhete INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoLectivo INT NULL, Tipo VARCHAR(50) NULL, PrecoUnitario FLOAT NULL, PrecoCarteira FLOAT NULL, CarteiraActiva BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "T_BilheteTransporte"
                ' This table has no price column. The amount for a request has to be read from the
                ' T_TipoBilhete row that FK_TipoBilhete names, and that row can change after the
                ' request is stored.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_BilheteTransporte INT IDENTITY PRIMARY KEY, FK_FichaTransporte INT NULL, DataRequisicao DATETIME NULL, NumeroCarteira VARCHAR(50) NULL, FK_TipoBilhete INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "SE_TipoEncaminhamento"
                ' CodME is a nullable INT beside the identity key, with no unique constraint, so
                ' two rows can share a code.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoEncaminhamento INT IDENTITY PRIMARY KEY, CodME INT NULL, DescricaoEncaminhamento VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' The table is new at this point, so whatever rows CriaTipoEncaminhamentoSeguro
                ' adds get identity keys from 1 upward in the order it inserts them.
                CriaTipoEncaminhamentoSeguro()
                Exit Select

            Case "SE_TipoDiscriminacaoDespesa"
                ' This table follows the same layout as SE_TipoEncaminhamento: a CodME INT beside
                ' the identity key and a text description, with no uniqueness declared on either.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoDiscriminacaoDespesa INT IDENTITY PRIMARY KEY, CodME INT NULL, Descricao VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                CriaTipoDiscriminacaoDespesaRequisicaoSeguros()
                Exit Select

            Case "SE_SeguroViagem"
                ' NumeroRequisicao is an INT with no unique constraint, so duplicate numbers
                ' within a year are not rejected. Valor is FLOAT, and Observacoes is capped at 255
                ' characters.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_SeguroViagem INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_EscolaAgrupamento INT NULL, AnoLectivo INT NULL, DataRequisicao DATETIME NULL, NumeroRequisicao INT NULL, Descricao VARCHAR(255) NULL, Valor FLOAT NULL, Observacoes VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "S_CandidaturasNEE"
                ' The statement declares no unique constraint on FK_Candidatura, so a candidature
                ' can have more than one row here.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_CandidaturaNEE INT IDENTITY PRIMARY KEY, FK_Candidatura INT NULL, BeneficiaMaterialEspecifico BIT NULL, DescricaoMaterial VARCHAR(255) NULL, CodTransporteME INT NULL, DescricaoTransporte VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "S_BolsaMerito"
                ' MediaConclusao is FLOAT. AtribuirBolsa is a nullable BIT, and no check ties the
                ' free-text MotivoNaoAtribuirBolsa to it.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_BolsaMerito INT IDENTITY PRIMARY KEY, FK_Candidatura INT NULL, NomeEscolaConclusao VARCHAR(255) NULL, AnoLectivoConclusao INT NULL, FK_AnoConclusao INT NULL, MediaConclusao FLOAT NULL, FK_AnoActual INT NULL, AtribuirBolsa BIT NULL, MotivoNaoAtribuirBolsa VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "D_AnoEconomico"
                ' SaldoInicialTotal is stored beside SaldoInicialDeposito and
                ' SaldoInicialNumerario, not computed from them. Example: values of 100 and 50 do
                ' not make the database store 150 in the total; the writer has to keep the three
                ' in step.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnoEconomico INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoEconomico INT NULL, Activo BIT NULL, SaldoInicialDeposito FLOAT NULL, SaldoInicialNumerario FLOAT NULL, SaldoInicialTotal FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "E_Sector"
                ' AbreviaturaSector and DescricaoSector are nullable text with no unique
                ' constraint, and SectorActivo is a nullable BIT.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Sector INT IDENTITY PRIMARY KEY, AbreviaturaSector VARCHAR(50) NULL, DescricaoSector VARCHAR(100) NULL, TipoSector VARCHAR(50) NULL, GrupoSector VARCHAR(50) NULL, SectorActivo BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' The table is new when CriaRegistosSectores runs, so the sector keys it produces
                ' start at 1 in insertion order. Other tables hold those keys in plain FK_Sector
                ' columns with no constraint.
                CriaRegistosSectores()
                Exit Select

            Case "P_Produto"
                ' Apagado is a nullable BIT, so a query that keeps rows with Apagado = 0 drops
                ' rows where it was never set. Codigo is VARCHAR(50) with no unique constraint.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Produto INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, NomeProduto VARCHAR(100) NULL, Codigo VARCHAR(50) NULL, Apagado BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "P_ProdutoConfiguracao"
                ' PrecoCustoComIva, PrecoSubsidiado, PrecoVenda and PercentagemLucro are stored
                ' separately; the database does not derive the sale price from cost and margin.
                ' Stock is FLOAT, so fractional quantities are accepted.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProdutoConfiguracao INT IDENTITY PRIMARY KEY, FK_Produto INT NULL, FK_Sector INT NULL, ProdutoComLucro BIT NULL, PrecoCustoComIva FLOAT NULL, PrecoSubsidiado FLOAT NULL, PrecoVenda FLOAT NULL, PercentagemLucro FLOAT NULL, TaxaIvaCompra FLOAT NULL, TaxaIvaVenda FLOAT NULL, Stock FLOAT NULL, Activo BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "P_ProdutoComposto"
                ' A row names two configuration keys and a FLOAT Quantidade. No constraint stops
                ' both keys from holding the same value, or a chain of rows from leading back to
                ' its start.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProdutoComposto INT IDENTITY PRIMARY KEY, FK_ProdutoConfiguracao INT NULL, FK_ProdutoConfiguracaoUnitario INT NULL, Quantidade FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "P_ProdutoFornecedor"

                ' No unique constraint is declared on the configuration and supplier pair, so the
                ' same link can be stored twice, each copy with its own Activo flag.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProdutoFornecedor INT IDENTITY PRIMARY KEY, FK_ProdutoConfiguracao INT NULL, FK_Fornecedor INT NULL, Activo BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "P_ProdutoArmazem"
                ' As in the supplier table, the same configuration, group and warehouse
                ' combination can be stored more than once.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProdutoArmazem INT IDENTITY PRIMARY KEY, FK_ProdutoConfiguracao INT NULL, FK_EscolaAgrupamento INT NULL, FK_Armazem INT NULL, Activo BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "D_AnoEconomicoSaldoInicial"
                ' Valor is a FLOAT per economic year and sector. These rows are not checked
                ' against SaldoInicialTotal in D_AnoEconomico.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnoEconomicoSaldoInicial INT IDENTITY PRIMARY KEY, FK_AnoEconomico INT NULL, FK_Sector INT NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "D_Trimestre"
                ' Trimestre is an INT beside the identity key, with no check on its range.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Trimestre INT IDENTITY PRIMARY KEY, Trimestre INT NULL, Descricao VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' CriaRegistosTrimestre runs only after this CREATE. D_AnoEconomicoTrimestre holds
                ' the resulting keys in FK_Trimestre without a constraint.
                CriaRegistosTrimestre()
                Exit Select

            Case "D_AnoEconomicoTrimestre"
                ' Activo and Bloqueado are independent nullable BITs. Nothing stops a quarter from
                ' being both active and blocked, or several quarters of one year from being active
                ' at once.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnoEconomicoTrimestre INT IDENTITY PRIMARY KEY, FK_AnoEconomico INT NULL, FK_Trimestre INT NULL, Activo BIT NULL, Bloqueado BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "D_AnoEconomicoMes"
                ' Mes is a plain INT with no range check, and no unique constraint is declared on
                ' year and month, so one month can appear twice for the same economic year.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnoEconomicoMes INT IDENTITY PRIMARY KEY, FK_AnoEconomico INT NULL, Mes INT NULL, Bloqueado BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "LE_LeiteEscolar"
                ' Counts for the JI and 1Ciclo groups sit in parallel columns. The DiasFunc and
                ' DiasConsumo columns are FLOAT, so fractional days are stored as given.
                ' MediaConsumo, Requisitar and ExistenciaFinal are stored values that the database
                ' does not compute.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_LeiteEscolar INT IDENTITY PRIMARY KEY, FK_EscolaAgrupamento INT NULL, AnoLectivo INT NULL, AnoLectivoTexto VARCHAR(50) NULL, Mes INT NULL, DiasFuncJI FLOAT NULL, DiasFunc1Ciclo FLOAT NULL, MatriculadosJI INT NULL, Matriculados1Ciclo INT NULL, DiasConsumoJI FLOAT NULL, DiasConsumo1Ciclo FLOAT NULL, ServidosJI FLOAT NULL, Servidos1Ciclo FLOAT NULL, MediaConsumo FLOAT NULL, Requisitar FLOAT NULL, ExistenciaFinal FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "LE_LeiteEscolarDiario"
                ' Dia is an INT with no range check, and no unique constraint is declared on
                ' FK_LeiteEscolar and Dia, so the same day can be recorded twice for one month
                ' row.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_LeiteEscolarDiario INT IDENTITY PRIMARY KEY, FK_LeiteEscolar INT NULL, Dia INT NULL, PacotesRecebidos FLOAT NULL, PreEscolar FLOAT NULL, PrimeiroCiclo FLOAT NULL, Existencia FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "LE_LeiteEscolarMensal"
                ' SaldoMesAnteior and SaldoMesSeguinte are both stored. Example: a previous
                ' balance of 100, 40 received and 90 handed out do not make the database store 50
                ' as the next balance; the writer has to compute it.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_LeiteEscolarMensal INT IDENTITY PRIMARY KEY, FK_LeiteEscolar INT NULL, Tipo VARCHAR(50) NULL, SaldoMesAnteior FLOAT NULL, RecebidoFornecedor FLOAT NULL, RecebidoOutroEE FLOAT NULL, PreEscolar FLOAT NULL, PrimeiroCiclo FLOAT NULL, CedidoOutroEE FLOAT NULL, Anomaliado FLOAT NULL, SaldoMesSeguinte FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "E_ExistenciaFinal"
                ' CreatedBy and ModifiedBy are VARCHAR(100) here, wider than the 50 used by most
                ' short-form tables.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ExistenciaFinal INT IDENTITY PRIMARY KEY, FK_AnoEconomicoTrimestre INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(100) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(100) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "E_ExistenciaFinalProduto"

                ' Total is stored beside Quantidade and PrecoUnitario. A row with 3 units at 2.5
                ' keeps whatever Total was written; the database does not compute 7.5.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ExistenciaFinalProduto INT IDENTITY PRIMARY KEY, FK_ExistenciaFinal INT NULL, FK_ProdutoConfiguracao INT NULL, FK_ProdutoArmazem INT NULL, Quantidade FLOAT NULL, PrecoUnitario FLOAT NULL, Total FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "E_Balanco"
                ' This table holds only a quarter link and audit columns. E_BalancoValor refers to
                ' it through an INT FK_Balanco that has no constraint.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Balanco INT IDENTITY PRIMARY KEY, FK_AnoEconomicoTrimestre INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "E_BalancoValor"
                ' TipoLinha is an INT with no check. TrimestreAnterior, TrimestreActual and Total
                ' are stored separately, and the database does not compute Total from the other
                ' columns.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_BalancoValor INT IDENTITY PRIMARY KEY, FK_Balanco INT NULL, TipoLinha INT NULL, DescricaoLinha VARCHAR(255) NULL, TrimestreAnterior FLOAT NULL, TrimestreActual FLOAT NULL, Total FLOAT NULL, SaidasVendas FLOAT NULL, PerdasDanos FLOAT NULL, ExistenciaFinal FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_TipoPrato"
                ' Tipo is an INT kept apart from PK_TipoPrato, with no unique constraint.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoPrato INT IDENTITY PRIMARY KEY, Tipo INT NULL, NomeTipoPrato VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' CriaRegistoTipoPratos runs only here. R_TipoEmentaTipoPrato and R_RefeicaoPratos
                ' refer to these keys through plain INT columns.
                CriaRegistoTipoPratos()
                Exit Select
            Case "R_TipoRefeicao"
                ' RefeicaoActiva is a nullable BIT, and no unique constraint is declared on the
                ' name, so a name can repeat within one school.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoRefeicao INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, NomeTipoRefeicao VARCHAR(255) NULL, RefeicaoActiva BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_TipoEmenta"
                ' This table has the same shape as R_TipoRefeicao: a per-school name with a
                ' nullable EmentaActiva flag and no uniqueness.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoEmenta INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, NomeTipoEmenta VARCHAR(255) NULL, EmentaActiva BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_TipoEmentaTipoPrato"
                ' No unique constraint is declared on the menu-type and dish-type pair, so the
                ' same pair can be stored more than once.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoEmentaTipoPrato INT IDENTITY PRIMARY KEY, FK_TipoEmenta INT NULL, FK_TipoPrato INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "R_TipoCantina"
                ' Tipo is an INT beside the identity key, with no check on its values.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoCantina INT IDENTITY PRIMARY KEY, Tipo INT NULL, Descricao VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' CriaRegistoTipoCantina fills this table right after the CREATE.
                ' R_Refeicao.FK_TipoCantina holds the resulting keys without a constraint.
                CriaRegistoTipoCantina()
                Exit Select
            Case "R_Refeicao"
                ' AnoCivil and Mes are INTs with no range check, and no unique constraint is
                ' declared on school group, year, month and canteen type together.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Refeicao INT IDENTITY PRIMARY KEY, FK_EscolaAgrupamento INT NULL, AnoCivil INT NULL, Mes INT NULL, FK_TipoCantina INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_RefeicaoDia"
                ' Totals and averages are stored, not computed. Example: NumeroMultasAlunos 4 with
                ' PrecoMultaAlunos 1.5 does not make the database store 6 in TotalMultasAlunos;
                ' the writer sets it. CustoMedio is likewise not derived from CustoTotal and
                ' NumeroRefeicoes.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RefeicaoDia INT IDENTITY PRIMARY KEY, FK_Refeicao INT NULL, DiaRefeicao DATETIME NULL, FK_TipoRefeicao INT NULL, FK_TipoEmenta INT NULL, NumeroRefeicoes INT NULL, Receita FLOAT NULL, CustoTotal FLOAT NULL, CustoMedio FLOAT NULL, TotalFuncionarios INT NULL, NumeroMultasAlunos INT NULL, PrecoMultaAlunos FLOAT NULL, TotalMultasAlunos FLOAT NULL, NumeroMultasOutros INT NULL, PrecoMultaOutros FLOAT NULL, TotalMultasOutros FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_RefeicaoPratos"
                ' The key is PK_RefeicaoPrato, in the singular, so joins from
                ' R_RefeicaoPratosProdutos.FK_RefeicaoPrato must use that name.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RefeicaoPrato INT IDENTITY PRIMARY KEY, FK_RefeicaoDia INT NULL, FK_TipoEmentaTipoPrato INT NULL, FK_TipoPrato INT NULL, DescricaoPrato VARCHAR(255) NULL, CustoTotal FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_RefeicaoPratosProdutos"
                ' PrecoTotal is stored beside QuantidadeUsada and PrecoUnitario and is not
                ' computed by the database.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RefeicaoPratoProduto INT IDENTITY PRIMARY KEY, FK_RefeicaoPrato INT NULL, FK_ProdutoConfiguracao INT NULL, QuantidadeUsada FLOAT NULL, PrecoUnitario FLOAT NULL, PrecoTotal FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_RefeicaoSenhas"
                ' TipoRegisto is free text of up to 50 characters with no check, so its values are
                ' whatever writers store. Marked and served counts and receipts are kept in
                ' separate columns that the database does not compare.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RefeicaoSenha INT IDENTITY PRIMARY KEY, FK_RefeicaoDia INT NULL, TipoRegisto VARCHAR(50) NULL, DescricaoRegisto VARCHAR(255) NULL, FK_NivelEnsino INT NULL, FK_Escalao INT NULL, NomeEscalao VARCHAR(50) NULL, RefeicoesMarcadas INT NULL, RefeicoesServidas INT NULL, PrecoSenha FLOAT NULL, ReceitaMarcadas FLOAT NULL, ReceitaServidas FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "R_ReconciliacaoBancaria"
                ' No unique constraint is declared on school, month and economic year, so the same
                ' month can be reconciled twice.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ReconciliacaoBancaria INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Mes INT NULL, AnoEconomico INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "R_ReconciliacaoBancariaDeposito"
                ' A deposit row belongs to a reconciliation only through FK_ReconciliacaoBancaria,
                ' an INT with no constraint.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ReconciliacaoBancariaDeposito INT IDENTITY PRIMARY KEY, FK_ReconciliacaoBancaria INT NULL, Deposito VARCHAR(255) NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "R_ReconciliacaoBancariaDiferenca"
                ' Tipo is a nullable BIT, so each difference carries one of two kinds or none.
                ' Valor is FLOAT, and its sign is not checked.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ReconciliacaoBancariaDiferenca INT IDENTITY PRIMARY KEY, FK_ReconciliacaoBancaria INT NULL, Diferenca VARCHAR(255) NULL, Tipo BIT NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "R_ReconciliacaoBancariaMovimento"
                ' Debito and Credito are separate FLOAT columns with no check that only one is
                ' set. FK_FolhaCofreMovimento is a plain INT, so the link to a movement is not
                ' enforced.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ReconciliacaoBancariaMovimento INT IDENTITY PRIMARY KEY, FK_ReconciliacaoBancaria INT NULL, FK_FolhaCofreMovimento INT NULL, Data DATETIME NULL, Descricao VARCHAR(255) NULL, Debito FLOAT NULL, Credito FLOAT NULL, DataMovimento DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "F_FolhaCofrePrincipal"
                ' Data is a DATETIME that also holds a time of day. No unique constraint is
                ' declared on school and date, so two main sheets for the same day can exist.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_FolhaCofrePrincipal INT IDENTITY PRIMARY KEY, Data DATETIME NULL, FK_Escola INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "F_FolhaCofreMovimento"
                ' FK_FolhaCofreMovimento sits in the same table as PK_FolhaCofreMovimento, so a
                ' row can point at another row of this table. No constraint enforces the link.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_FolhaCofreMovimento INT IDENTITY PRIMARY KEY, FK_FolhaCofreMovimento INT NULL, FK_FolhaCofrePrincipal INT NULL, FK_TipoMovimentoFolhaCofre INT NULL, DescricaoMovimento VARCHAR(255) NULL, NumDoc INT NULL, FK_Sector INT NULL, ReceitasDespesasDebito FLOAT NULL, ReceitasDespesasCredito FLOAT NULL, MovimentoBancarioDebito FLOAT NULL, MovimentoBancarioCredito FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ' Four FLOAT columns hold debit and credit for ReceitasDespesas and for
                ' MovimentoBancario. Nothing checks that a row fills only one of them.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "F_FolhaCofreEntrada"
                ' NProp is a nullable INT and Valor a FLOAT. FK_TipoMovimentoFolhaCofre also
                ' exists on F_FolhaCofreMovimento, and nothing keeps the two values equal.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_FolhaCofreEntrada INT IDENTITY PRIMARY KEY, FK_FolhaCofreMovimento INT NULL, FK_Sector INT NULL, NProp INT NULL, Valor FLOAT NULL, FK_TipoMovimentoFolhaCofre INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "F_TipoMovimentoFolhaCofre"
                ' Tipo is VARCHAR(50) here, while D_FormaPagamento and R_TipoCantina use an INT
                ' Tipo, so lookups on this table must compare it as text.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoMovimentoFolhaCofre INT IDENTITY PRIMARY KEY, Tipo VARCHAR(50) NULL, Descricao VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_Requisitantes"

                ' TipoRequisitante is free text of up to 50 characters. FK_Utilizador has no
                ' constraint, so one user can appear as several requesters.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Requisitante INT IDENTITY PRIMARY KEY,TipoRequisitante VARCHAR(50) NULL, Nome VARCHAR(255) NULL, FK_Utilizador INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_RelacaoNecessidades"
                ' Codigo and AnoEconomico have no NULL or NOT NULL. Whether they accept NULL
                ' therefore follows the connection's ANSI null-default setting when this runs.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RelacaoNecessidade INT IDENTITY PRIMARY KEY, FK_Requisitante INT NULL, FK_Sector INT NULL, FK_Escola INT NULL , Numero INT NULL, Codigo VARCHAR(50) , DataRelacao DATETIME NULL, DataEconomato DATETIME NULL, DataCabimentacao DATETIME NULL, DataAutorizacao DATETIME NULL, ObservacoesRelacao VARCHAR(2000) NULL , ObservacoesEconomato VARCHAR(2000) NULL, ObservacoesCabimentacao VARCHAR(2000) NULL, ObservacoesAutorizacao VARCHAR(2000) NULL, AnoEconomico INT , CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL,  ModifiedBy VARCHAR(50) NULL)"
                ' One row holds four date and observation pairs, each observation capped at 2000
                ' characters. Numero and Codigo are separate columns, and no unique constraint is
                ' declared on either.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_RelacaoNecessidadesProdutos"
                ' Cabimento and Autorizacao are nullable BITs. FK_Requisicao and FK_RDF are plain
                ' INTs, so a product line can name values for which no matching row exists.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RelacaoNecessidadeProduto INT IDENTITY PRIMARY KEY,  FK_RelacaoNecessidade INT NULL , FK_Produto INT NULL,  FK_Requisicao INT NULL, FK_RDF INT NULL , Quantidade FLOAT NULL, Stock FLOAT NULL, ValorUnitario FLOAT NULL , Cabimento BIT NULL, Autorizacao BIT NULL,  CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL,  ModifiedBy VARCHAR(50) NULL) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "E_AnaliseFinanceira"
                ' No unique constraint is declared on school, month and economic year, so the
                ' database does not limit a school to one analysis per month.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnaliseFinanceira INT IDENTITY PRIMARY KEY,FK_Escola INT NULL ,Mes INT NULL,AnoEconomico INT NULL ,CreatedOn DATETIME NULL,CreatedBy VARCHAR(50) NULL,ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "E_AnaliseFinanceiraGlobal"
                ' SaldoInicial, SaldoFinal and PosicaoEconomica are stored FLOATs. The database
                ' does not compute the final balance from the initial balance and the movement
                ' columns.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnaliseFinanceiraGlobal INT IDENTITY PRIMARY KEY,Tipo INT NULL, CategoriaTipo INT NULL, FK_AnaliseFinanceira INT NULL, Numero VARCHAR(50) NULL,DescricaoTipo VARCHAR(50) NULL, DescricaoCategoriaTipo VARCHAR(50) NULL , SaldoInicial FLOAT NULL, ReceitaPropriaNumerario FLOAT NULL, VerbaEnviadaPelaDRE FLOAT NULL, DespesasPagas FLOAT NULL, SaldoFinal FLOAT NULL, ReceitaNaoCobradasAcumuladas FLOAT NULL, EncargosAssumidosENaoSatisfeitosAcumulados FLOAT NULL,PosicaoEconomica FLOAT NULL,CreatedOn DATETIME NULL,CreatedBy VARCHAR(50) NULL,ModifiedOn DATETIME NULL,ModifiedBy VARCHAR(50) NULL) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "E_AnaliseFinanceiraRefeitorio"
                ' Varchar(50)NULL has no space before NULL, but SQL Server still reads it as a
                ' nullable column because the closing parenthesis ends the type. Each row holds
                ' three free-text labels beside the figures.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnaliseFinanceiraRefeitorio INT IDENTITY PRIMARY KEY,FK_AnaliseFinanceira INT NULL,DescricaoOutras Varchar(50)NULL,DescricaoOutrasGeneros Varchar(50)NULL,DescricaoOutrasRCN Varchar(50)NULL, VendaSenhas FLOAT NULL,VendaDiversos FLOAT NULL,TaxasAdicionais FLOAT NULL,VerbasAutarquias FLOAT NULL,ReceitasPOPH FLOAT NULL,Outras FLOAT NULL ,Total FLOAT NULL,Generos FLOAT NULL ,OutrasGeneros FLOAT NULL ,TotalGeneros FLOAT NULL,RCNAutarquias FLOAT NULL,RCNPOPH FLOAT NULL,OutrasRCN FLOAT NULL,CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "E_AnaliseFinanceiraBufete"
                ' Total is a stored FLOAT. The database does not compute it from ReceitasProprias,
                ' Outras and Generos.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnaliseFinanceiraBufete INT IDENTITY PRIMARY KEY,FK_AnaliseFinanceira INT NULL,DescricaoOutras Varchar(50)NULL,ReceitasProprias FLOAT NULL,Outras FLOAT NULL ,Generos FLOAT NULL ,Total FLOAT NULL,CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "E_AnaliseFinanceiraLeiteEscolar"
                ' This table has the same layout as the buffet table, with Leite as its own figure
                ' and a stored Total.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnaliseFinanceiraLeiteEscolar INT IDENTITY PRIMARY KEY,FK_AnaliseFinanceira INT NULL,DescricaoOutras Varchar(50)NULL,Outras FLOAT NULL ,Leite FLOAT NULL ,Total FLOAT NULL,CreatedOn DATETIME NULL,CreatedBy VARCHAR(50) NULL,ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "E_AnaliseFinanceiraPapelaria"
                ' The key column is PK_AnaliseFinanceiraProdutos, not named after
                ' E_AnaliseFinanceiraPapelaria.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnaliseFinanceiraProdutos INT IDENTITY PRIMARY KEY,FK_AnaliseFinanceira INT NULL,DescricaoOutras Varchar(50)NULL,Outras FLOAT NULL ,Produtos FLOAT NULL ,MaterialEscolar FLOAT NULL ,Biblioteca FLOAT NULL ,Premios FLOAT NULL ,Total FLOAT NULL,CreatedOn DATETIME NULL,CreatedBy VARCHAR(50) NULL,ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "E_AnaliseFinanceiraSeguroEscolar"
                ' There is one FLOAT per school level for accidents, plus PremioSeguro and
                ' SeguroViagens. Total is stored, not derived.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnaliseFinanceiraSeguroEscolar INT IDENTITY PRIMARY KEY,FK_AnaliseFinanceira INT NULL,DescricaoOutras Varchar(50)NULL,Outras FLOAT NULL ,AcidentesPreEscolar FLOAT NULL ,AcidentesPrimeiroCiclo FLOAT NULL ,AcidentesSegundoCiclo FLOAT NULL ,AcidentesTerceiroCiclo FLOAT NULL ,AcidentesSecundario FLOAT NULL ,PremioSeguro FLOAT NULL ,SeguroViagens FLOAT NULL ,Total FLOAT NULL,CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "E_AnaliseFinanceiraAuxiliosEconomicos"
                ' Tipo is an INT with no check. Column names such as PrimeiroCicloEcalaoA and
                ' SecundarioEscalaoA are spelled differently, so code mapping them must copy each
                ' name exactly as it stands.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AnaliseFinanceiraAuxiliosEconomicos INT IDENTITY PRIMARY KEY,FK_AnaliseFinanceira INT NULL,Tipo INT NULL, DescricaoOutras Varchar(50)NULL,Outras FLOAT NULL ,PreEscolar FLOAT NULL ,PrimeiroCicloEcalaoA FLOAT NULL ,PrimeiroCicloEcalaoB FLOAT NULL ,SegundoCicloEcalaoA FLOAT NULL ,SegundoCicloEcalaoB FLOAT NULL ,TerceiroCicloEcalaoA FLOAT NULL ,TerceiroCicloEcalaoB FLOAT NULL ,SecundarioEscalaoA FLOAT NULL ,SecundarioEscalaoB FLOAT NULL ,SecundarioEscalaoC FLOAT NULL ,Total FLOAT NULL,CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL) "
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "D_FormaPagamento"
                ' Tipo INT and Sigla text sit beside the identity key. No starter rows are added
                ' in this case, so the table is empty after creation.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_FormaPagamento INT IDENTITY PRIMARY KEY, Tipo INT NULL, Sigla VARCHAR(50) NULL, Descricao VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "D_IVA"
                ' IVA is a FLOAT with no range check. No rows are written here, so the table
                ' starts empty.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_IVA INT IDENTITY PRIMARY KEY, IVA FLOAT NULL, DescricaoIVA VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "M_Encargo"
                ' ValorTotalSemIva, ValorTotalIva and ValorTotalComIva are all stored, and the
                ' database does not keep the last equal to the sum of the first two. Request and
                ' RDF numbers each come as an INT and a text code, NumeroFatura is text only, and
                ' none of them has a unique constraint.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Encargo INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_Setor INT NULL, AnoEconomico INT NULL, NumeroRequisicao INT NULL, CodigoRequisicao VARCHAR(100) NULL, NumeroRDF INT NULL, CodigoRDF VARCHAR(100) NULL, DataRequisicao DATETIME NULL, DataRDF DATETIME NULL, FK_Fornecedor INT NULL, FK_FolhaCofreMovimento INT NULL, NumeroFatura VARCHAR(100) NULL, DataFatura DATETIME NULL, DataPagamento DATETIME NULL, FK_FormaPagamento INT NULL, ValorTotalSemIva FLOAT NULL, ValorTotalIva FLOAT NULL, ValorTotalComIva FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "M_EncargoProduto"
                ' NotaCredito is a nullable BIT. FK_Iva is an INT with no constraint, so the D_IVA
                ' row it names can change or be removed without affecting this row.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EncargoProduto INT IDENTITY PRIMARY KEY, FK_Encargo INT NULL, FK_Produto INT NULL, FK_RelacaoNecessidadesProduto INT NULL, QuantidadeRequisitada FLOAT NULL, PrecoSemIva FLOAT NULL, FK_Iva INT NULL, NotaCredito BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "D_ExportacaoMISI"
                ' No unique constraint is declared on school, years and month, so several export
                ' headers can exist for one period.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ExportacaoMISI INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoEconomico INT NULL, AnoLectivo INT NULL, Mes INT NULL, CodigoEscolaAgrupamento VARCHAR(50) NULL, NomeResponsavel VARCHAR(255) NULL, EmailResponsavel VARCHAR(255) NULL, TelefoneResponsavel VARCHAR(50) NULL, FaxResponsavel VARCHAR(50) NULL, Observacoes VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "D_ExportacaoMISILOG"
                ' RelatorioErros and FicheiroXML are IMAGE columns holding raw bytes. The file
                ' name is kept separately in NomeFicheiroXML and is capped at 50 characters.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ExportacaoMISILOG INT IDENTITY PRIMARY KEY, FK_ExportacaoMISI INT NULL, EnviouFicheiro BIT NULL, EnvioComSucesso BIT NULL, RelatorioEnvio VARCHAR(255) NULL, DataEnvio DATETIME NULL, VersaoSoftware VARCHAR(50) NULL, RelatorioErros IMAGE NULL, FicheiroXML IMAGE NULL, NomeFicheiroXML VARCHAR(50) NULL, EnderecoIP VARCHAR(50) NULL, Utilizador VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "T_EmpresaLocalEntrada"
                ' This table links companies, entry points and schools, with no unique constraint
                ' on the three columns together.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EmpresaLocalEntrada INT IDENTITY PRIMARY KEY, FK_Empresa INT NULL, FK_LocalEntrada INT NULL, FK_Escola INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
            Case "D_Armazem"
                ' ArmazemAtivo is a nullable BIT, and FK_Setor has no constraint.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Armazem INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_Setor INT NULL, NomeArmazem VARCHAR(255) NULL, ArmazemAtivo BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' CriaRegistosArmazem runs right after this CREATE, as the last step of the case,
                ' so it runs only when the table has just been created.
                CriaRegistosArmazem()
            Case "P_ProdutoEntrada"
                ' Each entry names an encargo product line and a FLOAT quantity.
                ' FK_MovimentoProgramaExterno is an INT with no constraint.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProdutoEntrada INT IDENTITY PRIMARY KEY, FK_EncargoProduto INT NULL, QuantidadeEntrada FLOAT NULL, DataEntrada DATETIME NULL, FK_MovimentoProgramaExterno INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "P_ProdutoSaida"
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProdutoSaida INT IDENTITY PRIMARY KEY, AnoEconomico INT NULL, FK_ProdutoConfiguracao INT NULL, FK_Fornecedor INT NULL, FK_TipoSaida INT NULL, FK_Armazem INT NULL, StockAtual FLOAT NULL, QuantidadeSaida FLOAT NULL, DataSaida DATETIME NULL, FK_MovimentoProgramaExterno INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ' StockAtual is stored with each exit. The database does not recompute it from
                ' earlier entries and exits, so each row keeps the value written at the time.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
            Case "D_TipoMovimentoProduto"
                ' TipoAtivo is a nullable BIT, and Tipo is an INT with no unique constraint.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoMovimentoProduto INT IDENTITY PRIMARY KEY, Tipo INT NULL, Sigla VARCHAR(50) NULL, Descricao VARCHAR(255) NULL, TipoAtivo BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                ' The table is new when CriaRegistosTipoSaidaProduto runs, so any rows it adds
                ' receive keys from 1 upward in insertion order.
                CriaRegistosTipoSaidaProduto()
            Case "E_SubsidiosEstudo"
                ' The counts per MISI year and band are INTs. No unique constraint is declared on
                ' FK_Exportacao, AnoMisi and EscalaoMisi together.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_SubsidiosEstudo INT IDENTITY PRIMARY KEY, FK_Exportacao INT NULL, AnoMisi INT NULL, EscalaoMisi INT NULL, AlunosAlojamento INT NULL, AlunosLivros INT NULL, AlunosMaterial INT NULL, AlunosComplementoCurricular INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "E_BolsasMerito"
                ' This table holds a single TotalAlunos count per export, year and band, and has
                ' no constraint linking it to S_BolsaMerito rows.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_BolsasMerito INT IDENTITY PRIMARY KEY, FK_Exportacao INT NULL, AnoMisi INT NULL, EscalaoMisi INT NULL, TotalAlunos INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "E_AlunosDeficientes"
                ' The transport counts are split across three INT columns. The database does not
                ' keep TotalALunos equal to any sum of the other counts.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AlunosDeficientes INT IDENTITY PRIMARY KEY, FK_Exportacao INT NULL, AnoMisi INT NULL, EscalaoMisi INT NULL, TotalALunos INT NULL, AlunosAlojamento INT NULL, AlunosLivros INT NULL, AlunosMaterial INT NULL, AlunosMaterialEspecifico INT NULL, AlunosComplementoCurricular INT NULL, AlunosTransporteAmbulancia INT NULL, AlunosTransporteOutro INT NULL, AlunosTransporteTaxi INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "E_AlunosASE"
                ' Total is the only figure per export, year and band, and no unique constraint is
                ' declared on that combination.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AlunosASE INT IDENTITY PRIMARY KEY, FK_Exportacao INT NULL, AnoMisi INT NULL, EscalaoMisi INT NULL, Total INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "E_AlunosTransportados"
                ' LocalOrigem, Ciclo and Modalidade are INT codes with no check constraint, so any
                ' integer is stored.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AlunosTransportados INT IDENTITY PRIMARY KEY, FK_Exportacao INT NULL, LocalOrigem INT NULL, Ciclo INT NULL, Modalidade INT NULL, Total INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "E_DisponibilidadeSectorAnoEconomico"
                ' Disponivel is a nullable BIT. No unique constraint is declared on sector and
                ' year, so a sector can have two rows in one year with different values.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_DisponibilidadeSector INT IDENTITY PRIMARY KEY, FK_Sector INT NULL, AnoEconomico INT NULL, Disponivel BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "S_MovimentosContaCorrente"
                ' Each movement carries a FLOAT Valor and a date. No balance column exists, so any
                ' balance per candidature must be summed from these rows.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_MovimentosContaCorrente INT IDENTITY PRIMARY KEY, FK_Candidatura INT NULL, FK_Bonificacao INT NULL, Data DATETIME NULL, Valor FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "S_VisitasEstudo"
                ' TipoDespesa has no NULL or NOT NULL, so its nullability follows the connection's
                ' ANSI null-default setting.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_VisitaEstudo INT IDENTITY PRIMARY KEY, Local VARCHAR(8000) NULL, Data DATETIME NULL, Ano VARCHAR(255) NULL, TotalEscA INT NULL, TotalEscB INT NULL, TotalAlunosSubsidiados INT NULL, DespesaAlunoEscA FLOAT NULL, DespesaALunoEscB FLOAT NULL, DespesaPrevistaEscA FLOAT NULL, DespesaPrevistaEscB FLOAT NULL, TotalDespesa FLOAT NULL, TipoDespesa VARCHAR(255), CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ' Local allows up to 8000 characters. TotalDespesa is stored beside the per-band
                ' expense columns and is not computed from them.
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "D_Log"
                ' 8000 is the largest fixed varchar length SQL Server allows, so Alteracoes cannot
                ' be widened further without switching to VARCHAR(MAX).
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Log INT IDENTITY PRIMARY KEY, DescricaoLog VARCHAR(500) NULL, FK_TabelaRegisto INT NULL, ValorInicial VARCHAR(500) NULL, Alteracoes VARCHAR(8000) NULL, AnoEconomcio INT NULL, AnoLetivo VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_RefeicaoSenhasSige"
                ' External identifiers such as FK_EscalaoExterno are VARCHAR(50), while the local
                ' keys such as FK_Escalao are INT, so matching external values must compare text
                ' with text.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RefeicaoSenhaSige INT IDENTITY PRIMARY KEY, FK_RefeicaoDia INT NULL, FK_RefeicaoExterno VARCHAR(50) NULL, TipoUtilizador VARCHAR(25) NULL, FK_UtilizadorExterno VARCHAR(50) NULL, NomeUtilizadorExterno VARCHAR(255) NULL, FK_Aluno INT NULL, AnoExterno VARCHAR(50) NULL, FK_Ano INT NULL, FK_Candidatura INT NULL, FK_EscalaoExterno VARCHAR(50) NULL, EscalaoExterno VARCHAR(255) NULL, FK_Escalao INT NULL, RefeicaoServida BIT NULL, PrecoSenha FLOAT NULL, SenhaComMulta BIT NULL, ValorMulta FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "R_RefeicaoPratosSige"
                ' Each external key, such as FK_TipoPratoExterno, is held as text, with its name
                ' copied into a Nome column. Rows already stored keep the copied name even if the
                ' source changes later.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RefeicaoPratoSige INT IDENTITY PRIMARY KEY, FK_RefeicaoDia INT NULL, FK_RefeicaoPratoExterno VARCHAR(50) NULL, FK_TipoRefeicao INT NULL, FK_TipoRefeicaoExterno VARCHAR(50) NULL, NomeTipoRefeicaoExterno VARCHAR(50) NULL, FK_TipoEmenta INT NULL, FK_TipoEmentaExterno VARCHAR(50) NULL, NomeTipoEmentaExterno VARCHAR(50) NULL, FK_TipoPrato INT NULL, FK_TipoPratoExterno VARCHAR(50) NULL, NomeTipoPratoExterno VARCHAR(100) NULL, DescricaoPrato VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "C_ContaGerencia"
                ' Activa is a nullable BIT with no unique constraint, so several accounts can be
                ' marked active at once. No check makes DataInicio come before DataFim.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ContaGerencia INT IDENTITY PRIMARY KEY, Descricao VARCHAR(500) NULL, DataInicio DATETIME NULL, DataFim DATETIME NULL, DataAprovacao DATETIME NULL, Activa BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "C_ContaGerenciaSectores"
                ' The key column is PK_ContaGerenciaBufete even though the table is
                ' C_ContaGerenciaSectores. Mapped code and queries must use the column name as
                ' written.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ContaGerenciaBufete INT IDENTITY PRIMARY KEY, FK_ContaGerencia INT NULL, NomeCategoria VARCHAR(255) NULL, AbreviaturaSector VARCHAR(10) NULL, Descriminacao VARCHAR(255) NULL, Valor FLOAT NULL, Debito BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "D_DRE"
                ' Localidade has no NULL or NOT NULL, so its nullability follows the connection's
                ' ANSI null-default setting.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_DRE INT IDENTITY PRIMARY KEY, Sigla VARCHAR(20) NULL, Nome VARCHAR(500) NULL, Morada VARCHAR(500) NULL, CP1 VARCHAR(10) NULL, CP2 VARCHAR(10) NULL, Localidade VARCHAR(250), Telefone1 VARCHAR(10) NULL, Telefone2 VARCHAR(10) NULL, Fax VARCHAR(15) NULL, Email VARCHAR(100) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "C_Cargo"
                ' As in D_DRE, Localidade takes its nullability from the connection's ANSI
                ' null-default setting.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Cargo INT IDENTITY PRIMARY KEY, TipoCargo VARCHAR(100) NULL, Cargo VARCHAR(100) NULL, NomeResponsavel VARCHAR(500) NULL, Sexo VARCHAR(5) NULL, Morada VARCHAR(500) NULL, CP1 VARCHAR(10) NULL, CP2 VARCHAR(10) NULL, Localidade VARCHAR(250), Telefone1 VARCHAR(10) NULL, Telefone2 VARCHAR(10) NULL, Fax VARCHAR(15) NULL, Email VARCHAR(100) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "C_CargoContaGerencia"
                ' InicioCargo and TermoCargo are nullable DATETIMEs with no order check, so a
                ' stored term can end before it starts.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_CargoContaGerencia INT IDENTITY PRIMARY KEY, FK_ContaGerencia INT NULL, FK_Cargo INT NULL, InicioCargo DATETIME NULL, TermoCargo DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "D_LigacaoArmazemSige"
                ' NomeArmazemSige allows 8000 characters. IDSige is an INT with no unique
                ' constraint, so one external id can be mapped to several rows.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_LigacaoArmazemSige INT IDENTITY PRIMARY KEY, FK_Armazem_Escola INT NULL, IDSige INT NULL, NomeArmazemSige VARCHAR(8000) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "M_Recibo"
                ' NIFEntidade and NomeEntidade are copied into text columns beside FK_Fornecedor,
                ' so the receipt keeps them even if the supplier row changes. FormaPagamento is
                ' free text here, not a key into D_FormaPagamento.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Recibo INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoEconomico INT NULL, NumeroRecibo VARCHAR(50) NULL, DataRecibo DATETIME NULL, FK_Fornecedor INT NULL, NIFEntidade VARCHAR(50) NULL, NomeEntidade VARCHAR(255) NULL, Descricao VARCHAR(255) NULL, ValorRecibo FLOAT NULL, FormaPagamento VARCHAR(50) NULL, NumeroCheque VARCHAR(50) NULL, NomeBanco VARCHAR(100) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "SE_AlunosSeguroViagem"
                ' ValorComparticipacao is FLOAT, and IDEscalao is an INT with no constraint. No
                ' unique constraint is declared on the trip and student pair.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AlunoSeguroViagem INT IDENTITY PRIMARY KEY, FK_SeguroViagem INT NULL, FK_Aluno INT NULL, IDEscalao INT NULL, ValorComparticipacao FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "M_MovimentoEncargoProduto"
                ' Anulado and Apagado are separate nullable BITs, and Utilizador and IP are stored
                ' as text on each movement. EnivadoParaProgramaExterno must be used in code
                ' exactly as spelled.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_MovimentoProdutoEncargo INT IDENTITY PRIMARY KEY, FK_Encargo INT NULL, NumCompromisso VARCHAR(100) NULL, NumRequesicao VARCHAR(100) NULL, NumRDF VARCHAR(100) NULL, NumFatura VARCHAR(100) NULL, NomeFornecedor VARCHAR(500) NULL, FK_EncargoProduto INT NULL, FK_Produto INT NULL, CodProdutoProgramaExterno VARCHAR(100) NULL, NomeProdutoProgramaExterno VARCHAR(500) NULL, Quantidade FLOAT NULL, PrecoSemIva FLOAT NULL, FK_IVA INT NULL, Anulado BIT NULL, Apagado BIT NULL, Utilizador VARCHAR(500) NULL, IP VARCHAR(100) NULL, EnivadoParaProgramaExterno BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "M_MovimentoEncargoProdutoArmazem"
                ' FK_MovimentoProdutoEncargo refers to the key of M_MovimentoEncargoProduto. That
                ' key is named PK_MovimentoProdutoEncargo, not after its table, and code joining
                ' the two must use that name.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_MovimentoEncargoProdutoArmazem INT IDENTITY PRIMARY KEY, FK_MovimentoProdutoEncargo INT NULL, Quantidade FLOAT NULL, FK_Armazem INT NULL, CodArmazemProgramaExterno VARCHAR(100) NULL, ErroProgramaExterno VARCHAR(8000) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            ' Short-form tables like this one hold their links as plain INT FK_ columns with no
            ' foreign key constraints. The database accepts any value, including keys that do not
            ' exist.
            Case "ME_ManualEscolar"
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ManualEscolar INT IDENTITY PRIMARY KEY, Titulo VARCHAR(250) NULL, Editora VARCHAR(250) NULL, ISBN VARCHAR(50) NULL, Autores VARCHAR(1000) NULL, Codigo VARCHAR(200) NULL, PrecoReferencia FLOAT NULL, Disciplina VARCHAR(250) NULL, AnoEscolar INT NULL,  CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "ME_ManualEscolarAluno"
                ' Devolucao is a nullable DATETIME beside the Subsidio BIT, and no check ties the
                ' two. FK_Estado is an INT with no constraint to ME_EstadoManual.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ManualEscolarAluno INT IDENTITY PRIMARY KEY, FK_ManualEscolar INT NULL, FK_Candidatura INT NULL, NRegisto INT NULL, DATA DATETIME NULL, Turma VARCHAR(50) NULL, FK_Estado INT NULL, Valor FLOAT NULL, Subsidio BIT NULL, Devolucao DATETIME NULL,  CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "ME_EstadoManual"
                ' Descricao holds up to 100 characters and Activo is a nullable BIT. No starter
                ' rows are written in this case, so the table starts empty.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EstadoManual INT IDENTITY PRIMARY KEY, Descricao VARCHAR(100) NULL, Activo BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            Case "S_ContaCorrenteOutraBonificacao"
                ' Each row holds one FLOAT Valor and no date column, so when an amount was added
                ' is known only from CreatedOn, if the writer fills it.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ContaCorrenteOutraBonificacao INT IDENTITY PRIMARY KEY, Valor FLOAT NULL, FK_Candidatura INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select

            Case "D_ArmazemLeiteEscolarUtilizador"
                ' No unique constraint is declared on user and warehouse, so the same pairing can
                ' be stored twice.
                strSql = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ArmazemLeiteEscolarUtilizador INT IDENTITY PRIMARY KEY, FK_Utilizador INT NULL, FK_Armazem INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                Me.ExecuteSQL(SubsonicProviderHelpers.Gallerex, strSql)
                Exit Select
            ' An unlisted name returns False, the same result as a table that already exists.
            ' Callers cannot tell the two apart from the return value.
            Case Else
                ' No statement is sent for an unlisted name, so the database is left unchanged.
                Return False


        End Select


        ' Reached after any listed case. The ExecuteSQL results are not read here, so True means
        ' the case's statements were issued, not that each one succeeded.
        Return True
    End Function

End Class
End Namespace
