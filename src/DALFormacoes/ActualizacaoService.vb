' Brings the SQL Server schema for the modular-training data up to a recorded version, one step
' per call. Actualiza first makes sure the D_Versao table exists. It then reads the highest
' version recorded for the school. While that is below 2010007, it runs the step whose key date
' exactly matches the date passed in and records that step's version string. The schema helpers
' check INFORMATION_SCHEMA before changing anything, so repeating a step skips what already
' exists; each statement runs on its own connection from SubsonicProviderHelpers.FModulares with
' no surrounding transaction.
Option Explicit On
Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALFormacoes
    ''' <summary>
    ''' Keeps per-instance state: the cached version and whether the version table is known to
    ''' exist. The cache is not keyed by school, so once it holds a nonzero value, a call for a
    ''' different school on the same instance compares against the first school's version.
    ''' </summary>
    Friend Class ActualizacaoService

        ''' <summary>
        ''' Key dates for each step, in step order; Actualiza matches the incoming date against
        ''' Datas(0) to Datas(4) by index, so adding a date also needs a matching Case there.
        ''' </summary>
        Private _Datas As New List(Of Date)
        ''' <summary>
        ''' Highest recorded version as an integer with the dot removed (for example, "2010.005"
        ''' becomes 2010005); 0 means either not read yet or no rows for the school.
        ''' </summary>
        Private _VersaoBaseDados As Integer
        ''' <summary>
        ''' Set to True only after VerificaExisteTabela confirms D_Versao, so a failed creation is
        ''' retried on the next Actualiza call.
        ''' </summary>
        Private _existeTabelaVersao As Boolean = False   '' iniciar a falso para poder correr METODOS de Criar tabela de VERSAO...

        ''' <summary>
        ''' The times are part of each key: Actualiza compares full DateTime values, so 2012-09-06
        ''' at midnight would not match the third entry at 19:25.
        ''' </summary>
        Public Sub New()
            _Datas.Add(New DateTime(2010, 1, 1, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 6, 15, 11, 0, 0))
            _Datas.Add(New DateTime(2012, 9, 6, 19, 25, 0))  ''Inovar 5: CriaTabela _NomeBdFormModulares
            _Datas.Add(New DateTime(2012, 10, 11, 19, 25, 0))  ''Sem alterações de BD
            _Datas.Add(New DateTime(2012, 11, 22, 19, 25, 0))  ''Sem alterações de BD
        End Sub


        ''' <summary>
        ''' Returns the same list the class uses for matching, so the index order seen by callers is
        ''' the order Actualiza relies on.
        ''' </summary>
        Public ReadOnly Property Datas() As List(Of Date)
            Get
                Return _Datas
            End Get
        End Property

        Public ReadOnly Property VersaoBaseDados As Integer
            Get
                Return _VersaoBaseDados
            End Get
        End Property

        ''' <summary>
        ''' Reads the version only while the cached value is 0, so a school with no rows is queried
        ''' again on every call. GravaVersao does not refresh this cache, so later calls on the same
        ''' instance still compare against the value first read.
        ''' </summary>
        Private Function DaVersaoBD(idEscola As Integer) As Integer
            If VersaoBaseDados = 0 Then
                _VersaoBaseDados = DaVersaoBaseDados(idEscola)
            End If
            Return _VersaoBaseDados
        End Function

        ''' <summary>
        ''' Runs once per instance. CriaTabela does nothing when D_Versao already exists, and the
        ''' follow-up existence check sets the flag so later calls skip both queries.
        ''' </summary>
        Private Sub CriaTabelaVersao()
            If (_existeTabelaVersao = True) Then
                Return
            Else
                CriaTabela("D_Versao") '' metodo de leitura da BD, obriobit preenche a variável na sua consulta
                ' Not inside a Try, so a failure of this query propagates to Actualiza's caller
                ' before any step runs.
                _existeTabelaVersao = VerificaExisteTabela("D_Versao")
            End If
        End Sub

        ''' <summary>
        ''' Runs at most one step per call, chosen by the exact date given; a date matching no
        ''' entry, or a recorded version already at 2010007, leaves the database untouched.
        ''' </summary>
        Public Sub Actualiza(ByVal IDEscola As Integer, data As DateTime)
            Dim v_original As String, v_bd As Integer

            '' Garante que há tabela de versao
            CriaTabelaVersao()
            '' ---------------------------------------------------------
            ''Versão Base de Dados nos tempos certos...

            v_original = "2010.007" ''está correto....
            ' Numeric form of the last step's version "2010.007"; once any row for the school
            ' reaches it, the whole Select is skipped.
            v_bd = 2010007          '' garante que só corre no UPDATER 
            ' Example: a school whose highest row is "2010.005" reads as 2010005, which is below
            ' 2010007, so the step for the given date still runs.
            If (v_bd > DaVersaoBD(IDEscola)) Then

                ' Select Case on DateTime uses equality, so the date and time must both match a
                ' list entry exactly.
                Select Case (data)

                    ' The first step builds the full schema. If AlteraNomeCampoFM_Inscricoes
                    ' throws, GravaVersao is not reached and the step stays unrecorded.
                    Case Datas(0)
                        Actualiza_2010_01_01()
                        GravaVersao(IDEscola, "2010.003")
                    ' Steps 2, 4 and 5 only record a version and make no schema change.
                    Case Datas(1)
                        GravaVersao(IDEscola, "2010.004")
                    ' Adds the single-column marker table, then records version 2010.005.
                    Case Datas(2)
                        Actualiza_2012_09_06()
                        GravaVersao(IDEscola, "2010.005")
                    Case Datas(3)
                        GravaVersao(IDEscola, "2010.006")
                    Case Datas(4)
                        GravaVersao(IDEscola, "2010.007")
                End Select
            End If
        End Sub

        '' DataBase INTEIRA
        Private Sub Actualiza_2010_01_01()

            ' The order matters: the FM_Preferencia case adds foreign keys to FM_Area,
            ' FM_Inscricoes and FM_UnidadeFormacaoCurtaDuracao, and FM_AlunosTurmas references
            ' FM_FModulares. FM_Ausencia also constrains FM_Sumario, so those tables must be
            ' created first.
            CriaTabela("FM_Area")
            CriaTabela("FM_Inscricoes")
            CriaTabela("FM_UnidadeFormacaoCurtaDuracao")
            CriaTabela("FM_Preferencia")

            CriaTabela("FM_FModulares")
            CriaTabela("FM_AlunosTurmas")
            CriaTabela("FM_DocenteEmUso")

            CriaTabela("FM_ConfiguracaoDiversos")
            CriaTabela("FM_Sumario")
            CriaTabela("FM_Ausencia")

            '' Nome do Campo Alterado
            AlteraNomeCampoFM_Inscricoes()
        End Sub


        ''' <summary>
        ''' Creates the table directly because CriaTabela has no case for this name and would
        ''' silently skip it; errors are logged rather than thrown.
        ''' </summary>
        Private Sub Actualiza_2012_09_06()
            '' cria a tabela _NomeBdFormModulares caso não exista

            Try
                ' Checks first so the step can be repeated without CREATE TABLE failing on an
                ' existing table.
                If Not VerificaExisteTabela("_NomeBdFormModulares") Then
                    ExecuteSQL(SubsonicProviderHelpers.FModulares, "CREATE TABLE [dbo].[_NomeBdFormModulares] (ID TINYINT)")
                End If

            Catch ex As Exception
                EscreveLogErro("Criar Tabela '_NomeBdFormModulares'", ex.Message)
            End Try

        End Sub


        ''' <summary>
        ''' Renames the BI column of FM_Inscricoes to NDocIndentificacao and widens it to
        ''' varchar(200). It exits early once the new name exists, so running it again does nothing.
        ''' </summary>
        Private Sub AlteraNomeCampoFM_Inscricoes()
            ' A failed lookup also returns True, which makes this method exit without changing
            ' anything.
            If VerificaExisteCampoTabela("FM_Inscricoes", "NDocIndentificacao") Then
                Return
            End If

            Dim SQL As String = ""
            ' Finds a default constraint on FM_Inscricoes whose name matches DF_ and _BI, such as
            ' DF_FM_Inscricoes_BI from CriaTabela, and drops it through dynamic SQL. SQL Server
            ' refuses ALTER COLUMN on a column that a default constraint depends on.
            SQL = "declare @name nvarchar(32), @sql nvarchar(1000)"
            SQL &= " select @name = O.name"
            SQL &= " from sysobjects AS O"
            SQL &= " left join sysobjects AS T"
            SQL &= " on O.parent_obj = T.id"
            SQL &= " where isnull(objectproperty(O.id,'IsMSShipped'),1) = 0"
            SQL &= " and O.name not like '%dtproper%'"
            SQL &= " and O.name not like 'dt[_]%'"
            SQL &= " and T.name = 'FM_Inscricoes'"
            ' In LIKE, the underscore matches any single character, so these patterns are looser
            ' than the literal names; if several constraints match, @name keeps the value from the
            ' last row read.
            SQL &= " and O.name like 'DF_%'"
            SQL &= " and O.name like '%_BI%'"
            ' When no constraint matches, the batch does nothing and the rename still goes ahead.
            SQL &= " if not @name is null"
            SQL &= " begin"
            SQL &= " select @sql = 'ALTER TABLE [FM_Inscricoes] DROP CONSTRAINT [' + @name + ']'"
            SQL &= " execute sp_executesql @sql"
            SQL &= " End"

            ' Not inside a Try, so a failure here propagates up through Actualiza_2010_01_01 to
            ' Actualiza.
            ExecuteSQL(SubsonicProviderHelpers.FModulares, SQL)

            ' Must run before the ALTER COLUMN below, which names the column by its new name.
            AlteraNomeCampoNaTabela("FM_Inscricoes", "BI", "NDocIndentificacao")

            'Actualiza o tipo do novo campo NDocIndentificacao
            SQL = "ALTER TABLE FM_Inscricoes ALTER COLUMN NDocIndentificacao Varchar(200)"
            ' Changes the renamed column from int to varchar(200); existing numbers are converted
            ' to text by SQL Server.
            ExecuteSQL(SubsonicProviderHelpers.FModulares, SQL)


        End Sub


#Region "Routines/Metodos"
        ''' <summary>
        ''' Appends a row and never updates or deletes older ones; the current version is always
        ''' derived as the maximum over all rows for the school.
        ''' </summary>
        Private Sub GravaVersao(ByVal IDEscola As Integer, ByVal Versao As String)
            ' The version must contain only digits and dots, because DaVersaoBaseDados casts it to
            ' INT after removing the dots.
            Dim Sql As String = "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & IDEscola & ", '" & Versao & "', GETDATE(), 'INOVAR-MIRETEC', GETDATE(), 'INOVAR-MIRETEC' )"
            ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)
        End Sub

        ''' <summary>
        ''' Creates one named table, plus for some names its related foreign keys, and only when the
        ''' table does not yet exist. Names without a case are ignored, and any error stops the
        ''' remaining statements of that case and is logged.
        ''' </summary>
        Private Sub CriaTabela(ByVal NomeTabela As String)
            Try
                ' The early exit also skips the foreign-key statements in the cases below, so
                ' constraints are added only when their owning table is newly created.
                If VerificaExisteTabela(NomeTabela) Then Exit Sub

                Dim Sql As String = ""

                Select Case NomeTabela
                    Case "D_Versao"
                        ' The table has an identity key, so GravaVersao's inserts need no key
                        ' value.
                        Sql = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_Versao INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Versao VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)
                        ' Seeds version "2009.001" (2009001) for school 1 only; other schools
                        ' start with no rows and read as version 0.
                        Sql = "INSERT INTO [dbo].[" & NomeTabela & "] (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, '2009.001', GETDATE(), 'INOVAR-MIRETEC', GETDATE(), 'INOVAR-MIRETEC' )"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_Area"
                        Sql = "CREATE TABLE [dbo].[FM_Area](" & _
                              "[Pk_Area] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[Nome] [varchar](200) NOT NULL, " & _
                              "[CodigoArea] [varchar](200) NOT NULL, " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Area_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Area_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "PRIMARY KEY CLUSTERED ([Pk_Area] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_Inscricoes"
                        ' BI starts as int with a named default constraint;
                        ' AlteraNomeCampoFM_Inscricoes later drops that constraint, renames the
                        ' column and makes it varchar.
                        Sql = "CREATE TABLE [dbo].[FM_Inscricoes](" & _
                              "[Pk_Inscricoes] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[Nome] [varchar](200) NOT NULL, " & _
                              "[BI] [int] NOT NULL CONSTRAINT [DF_FM_Inscricoes_BI]  DEFAULT ((0)), " & _
                              "[Processo] [int] NULL, " & _
                              "[Telefone] [varchar](200) NOT NULL, " & _
                              "[HorasFormacao] [int] NOT NULL CONSTRAINT [DF_FM_Inscricoes_HorasFormacao]  DEFAULT ((0)), " & _
                              "[DataInscricao] [varchar](200) NOT NULL, " & _
                              "[EstaEmProcessoRVCC] [bit] NULL, " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Inscricoes_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Inscricoes_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "PRIMARY KEY CLUSTERED  ([Pk_Inscricoes] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_UnidadeFormacaoCurtaDuracao"
                        Sql = "CREATE TABLE [dbo].[FM_UnidadeFormacaoCurtaDuracao](" & _
                              "[Pk_UnidadeFormacaoCurtaDuracao] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[fk_Area_Seriacao] [int] NOT NULL CONSTRAINT [DF_FM_UnidadeFormacaoCurtaDuracao_fk_Area_Seriacao]  DEFAULT ((0)), " & _
                              "[Codigo] [varchar](200) NOT NULL, " & _
                              "[UnidadeFormacaoCurtaDuracao] [varchar](200) NOT NULL, " & _
                              "[Horas] [varchar](200) NOT NULL, " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_UnidadeFormacaoCurtaDuracao_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_UnidadeFormacaoCurtaDuracao_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "PRIMARY KEY CLUSTERED ([Pk_UnidadeFormacaoCurtaDuracao] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_Preferencia"
                        Sql = "CREATE TABLE [dbo].[FM_Preferencia](" & _
                              "[Pk_Preferencia] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[fk_UnidadeFormacaoCurtaDuracao_Seriacao] [int] NOT NULL CONSTRAINT [DF_FM_Preferencia_fk_UnidadeFormacaoCurtaDuracao_Seriacao]  DEFAULT ((0)), " & _
                              "[fk_Inscricoes_Seriacao] [int] NOT NULL CONSTRAINT [DF_FM_Preferencia_fk_Inscricoes_Seriacao]  DEFAULT ((0)), " & _
                              "[NumeroPreferencia] [int] NOT NULL CONSTRAINT [DF_FM_Preferencia_NumeroPreferencia]  DEFAULT ((0)), " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Preferencia_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Preferencia_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "PRIMARY KEY CLUSTERED ([Pk_Preferencia] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        ' Each foreign key is added WITH NOCHECK, so existing rows are not
                        ' validated. The following CHECK CONSTRAINT enables it for later inserts
                        ' and updates, and every referenced table must already exist.
                        Sql = "ALTER TABLE [dbo].[FM_UnidadeFormacaoCurtaDuracao]  WITH NOCHECK ADD  CONSTRAINT [fk_FM_Area_FM_UnidadeFormacaoCurtaDuracao] FOREIGN KEY([fk_Area_Seriacao]) "
                        Sql &= "REFERENCES [dbo].[FM_Area]([Pk_Area]) "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_UnidadeFormacaoCurtaDuracao] CHECK CONSTRAINT [fk_FM_Area_FM_UnidadeFormacaoCurtaDuracao] "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_Preferencia]  WITH NOCHECK ADD  CONSTRAINT [fk_FM_Inscricoes_FM_Preferencia] FOREIGN KEY([fk_Inscricoes_Seriacao]) "
                        Sql &= "REFERENCES [dbo].[FM_Inscricoes]([Pk_Inscricoes]) "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_Preferencia] CHECK CONSTRAINT [fk_FM_Inscricoes_FM_Preferencia] "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_Preferencia]  WITH NOCHECK ADD  CONSTRAINT [fk_FM_UnidadeFormacaoCurtaDuracao_FM_Preferencia] FOREIGN KEY([fk_UnidadeFormacaoCurtaDuracao_Seriacao]) "
                        Sql &= "REFERENCES [dbo].[FM_UnidadeFormacaoCurtaDuracao]([Pk_UnidadeFormacaoCurtaDuracao]) "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_Preferencia] CHECK CONSTRAINT [fk_FM_UnidadeFormacaoCurtaDuracao_FM_Preferencia]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_FModulares"
                        Sql = "CREATE TABLE [dbo].[FM_FModulares](" & _
                              "[Pk_FModulares] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[fk_UnidadeFormacaoCurtaDuracao_Seriacao] [int] NOT NULL CONSTRAINT [DF_FM_FModulares_fk_UnidadeFormacaoCurtaDuracao_Seriacao]  DEFAULT ((0)), " & _
                              "[CodigoUnidadeFormacaoCurtaDuracao] [varchar](200) NOT NULL, " & _
                              "[UnidadeFormacaoCurtaDuracao] [varchar](200) NOT NULL, " & _
                              "[HorasFormacao] [int] NOT NULL CONSTRAINT [DF_FM_FModulares_HorasFormacao]  DEFAULT ((0)), " & _
                              "[Turma] [varchar](200) NOT NULL, " & _
                              "[Inicio] [varchar](200) NOT NULL, " & _
                              "[Fim] [varchar](200) NOT NULL, " & _
                              "[fk_Docente_Diversos] [int] NOT NULL CONSTRAINT [DF_FM_FModulares_fk_Docente_Diversos]  DEFAULT ((0)), " & _
                              "[Termo] [bit] NOT NULL, " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_FModulares_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_FModulares_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "PRIMARY KEY CLUSTERED ([Pk_FModulares] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_AlunosTurmas"
                        Sql = "CREATE TABLE [dbo].[FM_AlunosTurmas](" & _
                              "[Pk_AlunosTurmas] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[Processo] [int] NOT NULL CONSTRAINT [DF_FM_AlunosTurmas_Processo]  DEFAULT ((0)), " & _
                              "[Nome] [varchar](200) NOT NULL, " & _
                              "[Presencas] [int] NOT NULL CONSTRAINT [DF_FM_AlunosTurmas_Presencas]  DEFAULT ((0)), " & _
                              "[Faltas] [int] NOT NULL CONSTRAINT [DF_FM_AlunosTurmas_Faltas]  DEFAULT ((0)), " & _
                              "[Certificacao] [bit] NOT NULL, " & _
                              "[fk_FormacaoModular_FModular] [int] NOT NULL CONSTRAINT [DF_FM_AlunosTurmas_fk_FormacaoModular_FModular]  DEFAULT ((0)), " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_AlunosTurmas_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_AlunosTurmas_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "PRIMARY KEY CLUSTERED ([Pk_AlunosTurmas] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        ' Links FM_AlunosTurmas to FM_FModulares, so FM_FModulares must be created
                        ' first, as Actualiza_2010_01_01 does.
                        Sql = "ALTER TABLE [dbo].[FM_AlunosTurmas]  WITH NOCHECK ADD  CONSTRAINT [fk_FM_FModulares_FM_AlunosTurmas] FOREIGN KEY([fk_FormacaoModular_FModular]) "
                        Sql &= "REFERENCES [dbo].[FM_FModulares]([Pk_FModulares]) "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_AlunosTurmas] CHECK CONSTRAINT [fk_FM_FModulares_FM_AlunosTurmas]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_DocenteEmUso"
                        Sql = "CREATE TABLE [dbo].[FM_DocenteEmUso](" & _
                              "[Pk_DocenteEmUso] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[Fk_Docente] [int] NOT NULL CONSTRAINT [DF_FM_Docente_Fk_Docente]  DEFAULT ((0)), " & _
                              "[Processo] [int] NOT NULL CONSTRAINT [DF_FM_Docente_Processo]  DEFAULT ((0)), " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Docente_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Docente_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "PRIMARY KEY CLUSTERED ([Pk_DocenteEmUso] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_ConfiguracaoDiversos"
                        Sql = "CREATE TABLE [dbo].[FM_ConfiguracaoDiversos](" & _
                              "[Pk_ConfiguracaoDiversos] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[AnoLectivo] [int] NOT NULL CONSTRAINT [DF_FM_ConfiguracaoDiversos_AnoLectivo]  DEFAULT ((0)), " & _
                              "[AnoLectivoActivo] [int] NOT NULL CONSTRAINT [DF_FM_ConfiguracaoDiversos_AnoLectivoActivo]  DEFAULT ((0)), " & _
                              "[SumariosRegistoDiario] [bit] NULL, " & _
                              "[UsaProgramaWinga] [bit] NULL, " & _
                              "[UsaProgramaGestReq] [bit] NULL, " & _
                              "[UsaProgramaGestReqP] [bit] NULL, " & _
                              "[ServidorSMTP] [varchar](200) NOT NULL, " & _
                              "[LoginSMTP] [varchar](200) NOT NULL, " & _
                              "[PasswordSMTP] [varchar](200) NOT NULL, " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_ConfiguracaoDiversos_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_ConfiguracaoDiversos_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "PRIMARY KEY CLUSTERED ([Pk_ConfiguracaoDiversos] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_Sumario"
                        Sql = "CREATE TABLE [dbo].[FM_Sumario](" & _
                              "[Pk_Sumario] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[fk_FormacaoModular_FModular] [int] NOT NULL CONSTRAINT [DF_FM_Sumario_fk_FormacaoModular_FModular]  DEFAULT ((0)), " & _
                              "[Data] [varchar](200) NOT NULL, " & _
                              "[DataEscritaSumario] [varchar](200) NOT NULL, " & _
                              "[HoraInicio] [varchar](200) NOT NULL, " & _
                              "[HoraFim] [varchar](200) NOT NULL, " & _
                              "[Sumario] [varchar](200) NOT NULL, " & _
                              "[NumeroSumario] [int] NOT NULL CONSTRAINT [DF_FM_Sumario_NumeroSumario]  DEFAULT ((0)), " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Sumario_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Sumario_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "PRIMARY KEY CLUSTERED ([Pk_Sumario] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    Case "FM_Ausencia"
                        Sql = "CREATE TABLE [dbo].[FM_Ausencia](" & _
                              "[Pk_Ausencia] [int] IDENTITY(1,1) NOT NULL, " & _
                              "[fk_Sumario_FModular] [int] NOT NULL CONSTRAINT [DF_FM_Ausencia_fk_Sumario_FModular]  DEFAULT ((0)), " & _
                              "[fk_AlunoTurma_FModular] [int] NOT NULL CONSTRAINT [DF_FM_Ausencia_fk_AlunoTurma_FModular]  DEFAULT ((0)), " & _
                              "[Ausencia] [varchar](200) NOT NULL, " & _
                              "[CreatedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Ausencia_CreatedOn]  DEFAULT (getdate()), " & _
                              "[ModifiedOn] [datetime] NOT NULL CONSTRAINT [DF_FM_Ausencia_ModifiedOn]  DEFAULT (getdate()), " & _
                              "[CreatedBy] [varchar](255) NULL, " & _
                              "[ModifiedBy] [varchar](255) NULL, " & _
                              "[fk_FormacaoModular_FModular] [int] NOT NULL DEFAULT ((0)), " & _
                              "[Presenca] [varchar](200) NULL, " & _
                              "PRIMARY KEY CLUSTERED ([Pk_Ausencia] Asc ) ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        ' The FM_Sumario foreign key is added here, not in the FM_Sumario case, so
                        ' it exists only if FM_Ausencia is created after FM_Sumario in the same or
                        ' a later run.
                        Sql = "ALTER TABLE [dbo].[FM_Sumario]  WITH NOCHECK ADD  CONSTRAINT [FK_FM_Sumario_FM_FModulares] FOREIGN KEY([fk_FormacaoModular_FModular]) "
                        Sql &= "REFERENCES [dbo].[FM_FModulares]([Pk_FModulares]) "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_Sumario] CHECK CONSTRAINT [FK_FM_Sumario_FM_FModulares]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_Ausencia]  WITH NOCHECK ADD  CONSTRAINT [FK_FM_Ausencia_FM_AlunosTurmas] FOREIGN KEY([fk_AlunoTurma_FModular]) "
                        Sql &= "REFERENCES [dbo].[FM_AlunosTurmas]([Pk_AlunosTurmas]) "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_Ausencia] CHECK CONSTRAINT [FK_FM_Ausencia_FM_AlunosTurmas] "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_Ausencia]  WITH NOCHECK ADD  CONSTRAINT [FK_FM_Ausencia_FM_Sumario] FOREIGN KEY([fk_Sumario_FModular]) "
                        Sql &= "REFERENCES [dbo].[FM_Sumario]([Pk_Sumario]) "
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                        Sql = "ALTER TABLE [dbo].[FM_Ausencia] CHECK CONSTRAINT [FK_FM_Ausencia_FM_Sumario]"
                        ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)

                    ' Unknown names are silently ignored and nothing is logged.
                    Case Else
                        Exit Sub
                End Select

            Catch ex As Exception
                ' The message names the table whose creation failed; the exception is not
                ' rethrown.
                EscreveLogErro("Criar Tabela '" & NomeTabela & "'", ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' Counts matching rows in INFORMATION_SCHEMA.TABLES restricted to base tables, so a view
        ''' with the same name does not count as existing.
        ''' </summary>
        Private Function VerificaExisteTabela(ByVal nomeTabela As String) As Boolean
            Dim Sql As String = "SELECT * "
            Sql &= "FROM INFORMATION_SCHEMA.TABLES "
            Sql &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & nomeTabela & "') "
            Sql &= "ORDER BY TABLE_TYPE "

            ' There is no Try here; callers outside a Try receive any connection or query error.
            If GetDataSet(SubsonicProviderHelpers.FModulares, Sql).Tables(0).Rows.Count = 0 Then
                Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' Returns True when the column is found in INFORMATION_SCHEMA.COLUMNS. On a query error it
        ''' also returns True, so callers treat a failed check as the column being present.
        ''' </summary>
        Private Function VerificaExisteCampoTabela(ByVal nomeTabela As String, ByVal Campo As String) As Boolean
            Dim Sql As String = "SELECT * "
            Sql &= "FROM INFORMATION_SCHEMA.COLUMNS "
            Sql &= "WHERE (TABLE_NAME = '" & nomeTabela & "') AND (COLUMN_NAME = '" & Campo & "') "

            Try
                If GetDataSet(SubsonicProviderHelpers.FModulares, Sql).Tables(0).Rows.Count = 0 Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                Return True
            End Try

        End Function

        ''' <summary>
        ''' Renames only when the old column is present. For example, FM_Inscricoes, BI and
        ''' NDocIndentificacao produce sp_rename 'FM_Inscricoes.BI', 'NDocIndentificacao', 'COLUMN'.
        ''' </summary>
        Private Sub AlteraNomeCampoNaTabela(ByVal NomeTabela As String, ByVal NomeCampoAntigo As String, ByVal NomeCampoNovo As String)
            Try
                If VerificaExisteCampoTabela(NomeTabela, NomeCampoAntigo) Then
                    Dim Sql As String = "EXEC sp_rename '" & NomeTabela & "." & NomeCampoAntigo & "', '" & NomeCampoNovo & "', 'COLUMN'"
                    ExecuteSQL(SubsonicProviderHelpers.FModulares, Sql)
                End If
            Catch ex As Exception
                EscreveLogErro("Alterar Nome Campos", ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' Moves the identity seed of a table to Seed only when no existing value in Campo is at or
        ''' above it. This avoids setting the counter where new ids would collide with existing
        ''' rows.
        ''' </summary>
        Private Sub AlteraSeedTabela(ByVal NomeTabela As String, ByVal Campo As String, ByVal Seed As Integer)
            Dim SQL As String = ""
            ' GROUP BY returns each distinct value once; only whether any row is returned matters.
            SQL = "SELECT " & Campo & " FROM " & NomeTabela & " WHERE (" & Campo & " >= " & Seed & ") GROUP BY " & Campo ''sql text
            Dim ds As DataSet = GetDataSet(SubsonicProviderHelpers.FModulares, SQL)

            If ds.Tables(0).Rows.Count = 0 Then
                ' Example: with Seed 1000 and a largest id of 500, no rows come back, the identity
                ' is reseeded to 1000, and later inserts continue above it.
                SQL = "dbcc checkident(" & NomeTabela & ", reseed, " & Seed & ")"
                ExecuteSQL(SubsonicProviderHelpers.FModulares, SQL)
            End If
        End Sub

        ''' <summary>
        ''' Writes one entry to the Windows event log and returns True, or returns False on any
        ''' exception. Registering a new source with CreateEventSource needs administrative rights,
        ''' so on a restricted account this usually returns False.
        ''' </summary>
        Private Function WriteToEventLog(ByVal Entry As String, Optional ByVal AppName As String = "VB.NET Application", Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Error, Optional ByVal LogName As String = "Application") As Boolean
            Dim objEventLog As New EventLog
            Dim bResult, AppNameExists As Boolean

            ' Register the App as an Event Source
            Try
                ' The source is created only when it is not already registered, because creating
                ' an existing source throws.
                AppNameExists = EventLog.SourceExists(AppName) 'True if already registered
                If Not AppNameExists Then
                    EventLog.CreateEventSource(AppName, LogName)
                End If

                objEventLog.Source = AppName
                objEventLog.WriteEntry(Entry, EventType)
                bResult = True
            Catch ex As Exception
                bResult = False
            Finally
                ' Disposed in Finally so the handle is released on both success and failure.
                objEventLog.Dispose()
            End Try

            Return bResult
        End Function

        ''' <summary>
        ''' Logs under a fixed source name and ignores WriteToEventLog's result, so a failure to log
        ''' is never reported.
        ''' </summary>
        Private Sub EscreveLogErro(ByVal Tipo As String, ByVal Erro As String)
            Dim ErroText As String = "" '' escreve error log
            ' Date.Now is turned into text with the current culture; for example, an entry might
            ' look like "date time // Criar Tabela 'FM_Area' // message".
            ErroText = Date.Now & " // " & Tipo & " // " & Erro
            WriteToEventLog(ErroText, "FORMAÇÕES MODULARES", EventLogEntryType.Error, "Application")
        End Sub

        ''' <summary>
        ''' Returns the highest version for the school as an integer with the dots removed, or 0
        ''' when the school has no rows.
        ''' </summary>
        Private Function DaVersaoBaseDados(ByVal IDEscola As Integer) As Integer
            Dim SQL As String = ""
            Dim dsVersao As New DataSet
            ' The CASE returns 0 when the school has no rows. Otherwise each version string has
            ' its dots removed and is cast to INT before taking MAX, so "2010.007" compares as
            ' 2010007; a value with any other non-digit makes the CAST fail.
            SQL = "SELECT CASE WHEN (MAX(Versao) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Versao, '.', '') AS INT)) END AS Versao "
            SQL &= "FROM D_Versao "
            SQL &= "WHERE (FK_Escola = " & IDEscola & ") "

            dsVersao = GetDataSet(SubsonicProviderHelpers.FModulares, SQL)
            ' An aggregate with no GROUP BY returns one row even when nothing matches, so the
            ' CASE's 0 normally arrives through the Else branch.
            If dsVersao.Tables(0).Rows.Count = 0 Then
                Return 0
            Else
                ' CInt converts the first column of the single row; the CASE ensures it is never
                ' NULL.
                Return CInt(dsVersao.Tables(0).Rows(0).Item(0))
            End If

        End Function

        ''' <summary>
        ''' Fill opens and closes the connection itself, and the first result set ends up in
        ''' Tables(0), which callers read.
        ''' </summary>
        Private Function GetDataSet(ByVal connectionString As String, ByVal query As String) As DataSet
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter(query, connectionString)
            da.Fill(ds)
            Return ds
        End Function

        ''' <summary>
        ''' Each call uses a fresh connection that Using closes even on error. With no transaction,
        ''' statements already run stay applied when a later one in the same step fails.
        ''' </summary>
        Private Sub ExecuteSQL(ByVal connectionString As String, ByVal query As String)
            Using cn As New SqlConnection(connectionString)
                Using cmd As New SqlCommand(query, cn)
                    cn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

#End Region

    End Class
End Namespace
