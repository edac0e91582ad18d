' Creates one named table on demand in the database reached through ConnString.Ident, and fills
' some of those tables with starting rows. CriaTabela first calls VerificaExisteTabela and returns
' at once when it returns True. Otherwise a Select Case on the name picks a fixed CREATE TABLE
' text, and ExecuteSQL runs it. Some branches then run INSERT batches, or call InsereDREs,
' InsereCAEs, InsereSAEs, InsereOrgaos or CorrigeNomeFisicoQuimicaHabilitacoes3Ciclo, so that work
' happens only in the call that creates the table. No column declares a FOREIGN KEY, so FK_ and
' ID_ columns link tables only through the values the application writes. Seeds that write key 1
' of another table rely on that table having been created and seeded first, on a fresh identity.
Imports LorroTix
Imports LorroTix.SubSonicHelper
Imports LorroTix.PaginationHelper
Imports System.Data.SqlClient
Imports System.Web

Namespace LorroTix.TORMERIO

    Partial Friend Class ActualizacaoService

        ''' <summary>
        ''' The name must match one of the Case labels below exactly. There is no Case Else, so any
        ''' other name falls through the Select without creating anything or raising an error. Each
        ''' branch runs only when NomeTabela equals its literal label, so the name concatenated into
        ''' the SQL text is always that same literal. The Sub is Private, so only code inside
        ''' ActualizacaoService can call it.
        ''' </summary>
        Private Sub CriaTabela(ByVal NomeTabela As String)

            ' The existence check makes repeated calls harmless. An existing table is left exactly
            ' as it is, even if its columns differ from the definition below, and its seed rows
            ' are not inserted again. A change to a CREATE text here therefore only reaches
            ' databases where the table is still absent. A table that already exists needs its own
            ' ALTER step to get the new layout.
            If VerificaExisteTabela(NomeTabela) Then
                ' Leaving here ends the Sub before any text is built, so no SQL at all is sent for
                ' a table that is reported as present.
                Return
            End If

            ' The chosen branch overwrites or extends this variable. Several branches reuse it for
            ' a second command after the CREATE has run. An assignment with = replaces the CREATE
            ' text that has already been executed, while += appends to the batch being built.
            Dim TextoComando As String = ""
            ' Each label is compared in turn and the labels are all different, so at most one
            ' branch runs per call. To add a table, add a Case whose label is exactly the name
            ' that callers pass.
            Select Case NomeTabela
                ' One row per student, keyed by the identity PK_IdentAluno. IDENTITY has no
                ' arguments, so keys start at 1 and rise by 1. Every other column allows NULL, so
                ' a row can be inserted with any subset of fields. Links such as ID_Naturalidade,
                ' Codigo_Nivel_Pai or FK_Escola are plain int columns, so the database does not
                ' check that the rows they point at exist.
                Case "I_IdentAluno"
                    ' The column widths are hard limits: a longer value fails the insert or update
                    ' with a truncation error. TELEFONE1 takes 20 characters, while TELEFONE2,
                    ' TELEFONE3, FAX and the Telemovel columns take 15, and NIB takes 21. BI,
                    ' NFiscal, NFiscalPAI and NFiscalMAE are int, so those numbers must be
                    ' numeric, at most 2,147,483,647, and lose any leading zero. Data_Alt and
                    ' Hora_Alt are two separate datetime columns, so a change time is split across
                    ' both.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] ( " &
                                            "PK_IdentAluno int IDENTITY PRIMARY KEY, " &
                                            "NOME varchar(255) NULL, " &
                                            "PAI varchar(255) NULL, " &
                                            "MAE varchar(255) NULL, " &
                                            "SEXO varchar(1) NULL, " &
                                            "NASCIMENTO datetime NULL, " &
                                            "BI int NULL, " &
                                            "DATA_BI datetime NULL, " &
                                            "RESIDENCIA varchar(255) NULL, " &
                                            "TELEFONE1 varchar(20) NULL, " &
                                            "TELEFONE2 varchar(15) NULL, " &
                                            "TELEFONE3 varchar(15) NULL, " &
                                            "FAX varchar(15) NULL, " &
                                            "EMAIL varchar(50) NULL, " &
                                            "Deslocado bit NULL, " &
                                            "Tempo_Percurso int NULL, " &
                                            "N_BENEF varchar(20) NULL, " &
                                            "FOTOGRAFIA bit NULL, " &
                                            "ID_Servico_Social int NULL, " &
                                            "ID_Naturalidade int NULL, " &
                                            "ID_Nacionalidade int NULL, " &
                                            "ID_Codigo_Postal int NULL, " &
                                            "Codigo_deficiencia int NULL, " &
                                            "Codigo_transporte int NULL, " &
                                            "Codigo_Nivel_Pai int NULL, " &
                                            "Codigo_Nivel_Mae int NULL, " &
                                            "Codigo_Socio_Pai int NULL, " &
                                            "Codigo_Socio_Mae int NULL, " &
                                            "ID_Utilizador int NULL, " &
                                            "ID_Posto int NULL, " &
                                            "Data_Alt datetime NULL, " &
                                            "Hora_Alt datetime NULL, " &
                                            "ID_GrupoCultural int NULL, " &
                                            "ID_NaturalidadePais int NULL, " &
                                            "Observ varchar(255) NULL, " &
                                            "Telemovel varchar(15) NULL, " &
                                            "ID_Arquivo int NULL, " &
                                            "Codigo_Prof_Pai int NULL, " &
                                            "Codigo_Prof_Mae int NULL, " &
                                            "Passaporte varchar(20) NULL, " &
                                            "Cedula varchar(20) NULL, " &
                                            "NElementosAgregado int NULL, " &
                                            "NFiscal int NULL, " &
                                            "NFiscalPAI int NULL, " &
                                            "NFiscalMAE int NULL, " &
                                            "ID_Nacionalidade_Pai int NULL, " &
                                            "ID_Nacionalidade_Mae int NULL, " &
                                            "ID_Freguesia_Residencia int NULL, " &
                                            "ID_SituacaoEmp_Pai int NULL, " &
                                            "ID_SituacaoEmp_Mae int NULL, " &
                                            "ID_Naturalidade_Mae int NULL, " &
                                            "ID_Naturalidade_Pai int NULL, " &
                                            "Falecido_Pai bit NULL, " &
                                            "Falecido_Mae bit NULL, " &
                                            "SubsidioEntidade int NULL, " &
                                            "SubsidioNumero varchar(20) NULL, " &
                                            "NIB varchar(21) NULL, " &
                                            "EMAIL_Pai varchar(50) NULL, " &
                                            "EMAIL_Mae varchar(50) NULL, " &
                                            "Telemovel_Pai varchar(15) NULL, " &
                                            "Telemovel_Mae varchar(15) NULL, " &
                                            "ID_TipoDocIdent int NULL, " &
                                            "NArquivoMorto varchar(20) NULL, " &
                                            "OutroDocIdent varchar(32) NULL, " &
                                            "NumeroProcesso int NULL, " &
                                            "FK_Escola int NULL, " &
                                            "BoletimVacinasActualizado bit NULL, " &
                                            "DataProximaVacina datetime NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Vaccine record per student. ID_Aluno and ID_Vacina are plain ints with no
                ' constraint, so a row can refer to a student or vaccine that does not exist.
                ' Atrasada and Terminada are stored bits, and the database does not derive them
                ' from Ultima_Dose and Proxima_Dose. Whatever writes the row must keep the flags
                ' consistent with the dates.
                Case "I_BoletimVacinas"

                    ' Data_Hora_Alt keeps date and time in one column, unlike the split Data_Alt
                    ' and Hora_Alt of I_IdentAluno. ID_Utilizador and ID_Posto are left for the
                    ' writer of each row to fill.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_BoletimVacina int IDENTITY PRIMARY KEY, " &
                                    "ID_Aluno int NULL, " &
                                    "ID_Vacina int NULL, " &
                                    "Ultima_Dose datetime NULL, " &
                                    "Proxima_Dose datetime NULL, " &
                                    "Atrasada bit NULL, " &
                                    "Terminada bit NULL, " &
                                    "ID_Utilizador int NULL, " &
                                    "ID_Posto int NULL, " &
                                    "Data_Hora_Alt datetime NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' Pre-enrolment rows, tied to a school and a school year through FK_Escola and
                ' AnoLectivo. AnoLectivo is an int column here. Inscrito is a nullable bit, so it
                ' has three states: 1, 0 or unset. A filter on Inscrito = 0 does not return rows
                ' where it is NULL.
                Case "I_PreInscricaoAluno"

                    ' Phone columns here are VARCHAR(50), wider than the 15 to 20 characters used
                    ' in I_IdentAluno. Copying a value from this table into I_IdentAluno can
                    ' therefore exceed the target width. The CreatedOn, CreatedBy, ModifiedOn and
                    ' ModifiedBy columns recur in most tables below. Nothing in any CREATE gives
                    ' them defaults, so they stay NULL unless the inserting code sets them.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] ( " &
                                        "PK_PreInscricaoAluno int IDENTITY PRIMARY KEY, " &
                                        "FK_Escola int NULL, " &
                                        "AnoLectivo int NULL, " &
                                        "Nome varchar(255) NULL, " &
                                        "BI int NULL, " &
                                        "DataNascimento datetime NULL, " &
                                        "Residencia varchar(255) NULL, " &
                                        "FK_CodigoPostal int NULL, " &
                                        "Telefone varchar(50) NULL, " &
                                        "Telemovel varchar(50) NULL, " &
                                        "Email varchar(255) NULL, " &
                                        "Habilitacao varchar(255) NULL, " &
                                        "Pai varchar(255) NULL, " &
                                        "TelefonePai varchar(50) NULL, " &
                                        "Mae varchar(255) NULL, " &
                                        "TelefoneMae varchar(50) NULL, " &
                                        "FK_Curso int NULL, " &
                                        "Inscrito bit NULL, " &
                                        "CreatedOn datetime NULL, " &
                                        "CreatedBy varchar(50) NULL, " &
                                        "ModifiedOn datetime NULL, " &
                                        "ModifiedBy varchar(50) NULL)"

                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' On a fresh database this table ends with exactly one row, with PK_Versao 1 and
                ' FK_Escola 1. That row is added only in the call that creates the table, so later
                ' calls never add a second starting row.
                Case "D_Versao"

                    ' Versao is VARCHAR(50), so versions compare as text, not as numbers. For
                    ' example, '10' sorts before '9'.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_Versao INT IDENTITY PRIMARY KEY, " &
                                    "FK_Escola INT NULL, " &
                                    "Versao VARCHAR(50) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Inserir valor actual da versão da base de dados Ident
                    TextoComando = "INSERT INTO [dbo].[" & NomeTabela & "] (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, '2009.001', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA' )"
                    ' This runs as a separate command after the CREATE has completed, because the
                    ' INSERT needs the table to exist. GETDATE() fills CreatedOn and ModifiedOn
                    ' with the server's clock at insert time. Most other seeds in this method
                    ' leave those audit columns NULL.
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' On a fresh identity the single row inserted below receives PK_Escola 1. That is
                ' the school value the seeds for D_Versao, RM_Utilizador's Escola column and
                ' D_AnoLectivo write.
                Case "D_Escola"

                    ' The column list is built in two assignments. This first piece must end with
                    ' the comma and space after SexoServicosAdm, because the second piece begins
                    ' directly with NIF. Without that separator the two column definitions would
                    ' run together and the CREATE would fail.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Escola INT IDENTITY PRIMARY KEY, " &
                                            "FK_EscolaMISI INT NULL, " &
                                            "CodigoEscola VARCHAR(50) NULL, " &
                                            "NomeEscola VARCHAR(255) NULL, " &
                                            "CodCliente VARCHAR(50) NULL, " &
                                            "FK_DRE INT NULL, " &
                                            "FK_CAE INT NULL, " &
                                            "Morada VARCHAR(255) NULL, " &
                                            "FK_CodigoPostal INT NULL, " &
                                            "Telefone VARCHAR(50) NULL, " &
                                            "Telemovel VARCHAR(50) NULL, " &
                                            "Fax VARCHAR(50) NULL, " &
                                            "Email VARCHAR(50) NULL, " &
                                            "PortariaEscola VARCHAR(50) NULL, " &
                                            "DataPortaria DATETIME NULL, " &
                                            "ObsPortaria VARCHAR(255) NULL, " &
                                            "FK_Distrito INT NULL, " &
                                            "FK_Concelho INT NULL, " &
                                            "FK_Freguesia INT NULL, " &
                                            "FK_OrgaoGestao INT NULL, " &
                                            "NomeOrgaoGestao VARCHAR(255) NULL, " &
                                            "SexoOrgaoGestao VARCHAR(2) NULL, " &
                                            "FK_ServicosAdm INT NULL, " &
                                            "NomeServicosAdm VARCHAR(255) NULL, " &
                                            "SexoServicosAdm VARCHAR(2) NULL, "


                    ' += on a String concatenates, so the two pieces become one statement that
                    ' runs once below. NIF is int here, while F_Fornecedor stores its NIF as
                    ' VARCHAR(50), so the same kind of number has different types in the two
                    ' tables.
                    TextoComando += "NIF INT NULL, " &
                                    "NIB VARCHAR(50) NULL, " &
                                    "FK_Natureza INT NULL, " &
                                    "NumAlvara VARCHAR(50) NULL, " &
                                    "InicioActividade DATETIME NULL, " &
                                    "NomeImpressao VARCHAR(255) NULL, " &
                                    "FK_TipoContratoME INT NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL)"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Inserir valor de escola em que FK_EscolaMISI = 0 ( Escola de teste )
                    TextoComando = "INSERT INTO " & NomeTabela & " (FK_EscolaMISI) VALUES (0)"
                    ' The row sets only FK_EscolaMISI, to 0, and leaves every other column NULL.
                    ' The INSERT names the table without the [dbo] prefix, so SQL Server resolves
                    ' it through the default schema of the connection's user.
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Each row has FK_Escola and FK_EscolaSede as separate ints, so it can refer to
                ' two different D_Escola rows. CodigoEscola and CodigoEscolaMISI are text, so
                ' leading zeros in codes are kept.
                Case "D_EscolasAgrupamento"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_EscolaAgrupamento INT IDENTITY PRIMARY KEY, " &
                                            "CodigoEscola VARCHAR(50) NULL, " &
                                            "CodigoEscolaMISI VARCHAR(50) NULL, " &
                                            "NomeEscola VARCHAR(255) NULL, " &
                                            "FK_Escola INT NULL, " &
                                            "FK_EscolaSede INT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' A lookup table with only an identity key and a description. Its rows come from
                ' InsereDREs, which is called inside this branch. That call therefore runs only
                ' when the table is being created and cannot duplicate rows on later calls.
                Case "D_DRE"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_DRE INT IDENTITY PRIMARY KEY, " &
                                            "Descricao VARCHAR(255) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Popular a tabela
                    InsereDREs()

                ' Each row carries FK_DRE, a plain int. With no constraint, the database accepts
                ' whatever FK_DRE values InsereCAEs writes, whether or not D_DRE already holds
                ' those keys.
                Case "D_CAE"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_CAE INT IDENTITY PRIMARY KEY, " &
                                            "Descricao VARCHAR(255) NULL, " &
                                            "FK_DRE INT NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Popular a tabela
                    InsereCAEs()

                ' Same shape as D_DRE: an identity key and a 255-character description. InsereSAEs
                ' fills it in the same call as the CREATE.
                Case "D_SAE"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_SAE INT IDENTITY PRIMARY KEY, " &
                                            "Descricao VARCHAR(255) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Popular a tabela
                    InsereSAEs()

                ' Besides the description there is CodigoDAPP, an int code kept apart from the
                ' identity key. A lookup by that code does not depend on the order in which rows
                ' were inserted.
                Case "D_OrgaoGestao"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_OrgaoGestao INT IDENTITY PRIMARY KEY, " &
                                            "Descricao VARCHAR(255) NULL, " &
                                            "CodigoDAPP INT NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Filled inside the branch that created the table, so the rows exist as soon
                    ' as the table does and are added only once.
                    InsereOrgaos()

                ' Profile table seeded with four designations in a fixed order. On a fresh
                ' identity they receive keys 1 to 4 in insert order: Administrador is 1, Professor
                ' 2, Serviços Administrativos 3 and Executivo 4. The seed in RM_UtilizadorEmPerfil
                ' relies on Administrador being 1.
                Case "RM_Perfil"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Perfil INT IDENTITY PRIMARY KEY, " &
                                            "Designacao VARCHAR(100) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Popular a tabela
                    TextoComando = "INSERT INTO " & NomeTabela & " (Designacao) VALUES ('Administrador')"
                    ' Each designation is a separate ExecuteSQL call. Reordering these inserts
                    ' changes which designation gets which key, and that would break the (1, 1)
                    ' pairing seeded for the first user.
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Second insert, so on a fresh table Professor takes key 2.
                    TextoComando = "INSERT INTO " & NomeTabela & " (Designacao) VALUES ('Professor')"
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' The literal contains a c-cedilla. In a VARCHAR column, non-ASCII letters are
                    ' stored through the code page of the column's collation, so that code page
                    ' must include the letter for the text to be stored intact.
                    TextoComando = "INSERT INTO " & NomeTabela & " (Designacao) VALUES ('Serviços Administrativos')"
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Fourth and last insert, so on a fresh table this designation takes key 4.
                    TextoComando = "INSERT INTO " & NomeTabela & " (Designacao) VALUES ('Executivo')"
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' User accounts. The single seeded row gets PK_Utilizador 1 on a fresh identity.
                ' The RM_UtilizadorEmPerfil seed pairs user 1 with profile 1. That pairing reaches
                ' this account and the Administrador profile only when both tables were created
                ' and seeded from empty.
                Case "RM_Utilizador"

                    ' Login has no UNIQUE constraint, so the database does not stop two accounts
                    ' from sharing a login. Any uniqueness rule must be kept by the code that
                    ' inserts users.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Utilizador INT IDENTITY PRIMARY KEY, " &
                                            "FK_Professor INT NULL, " &
                                            "NomeUtilizador VARCHAR(255) NULL, " &
                                            "Login VARCHAR(100) NULL, " &
                                            "Password VARCHAR(50) NULL, " &
                                            "Email VARCHAR(100) NULL, " &
                                            "Escola INT NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Inserir "administrador"
                    TextoComando = "INSERT INTO [dbo].[" & NomeTabela & "] (FK_Professor, NomeUtilizador, Login, Password, Email, Escola)" &
                                                  " VALUES (0, 'Administrador', 'admin', 'admin', '', 1)"
                    ' The seeded account has FK_Professor 0 rather than NULL, and Email is an
                    ' empty string rather than NULL. Its Escola is 1, the first D_Escola row on a
                    ' fresh database.
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Link table between users and profiles, with one row per pairing, so a user can
                ' hold several profiles. No unique constraint covers the pair, so the same pairing
                ' can be inserted twice.
                Case "RM_UtilizadorEmPerfil"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                     "PK_UtilizadorEmPerfil INT IDENTITY PRIMARY KEY, " &
                                     "FK_Utilizador INT NULL, " &
                                     "FK_Perfil INT NULL" &
                                     ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Dar ao utilizador 1 o perfil de administrador
                    TextoComando = "INSERT INTO [dbo].[" & NomeTabela & "] (FK_Utilizador, FK_Perfil) VALUES (1, 1)"
                    ' The pair (1, 1) is written as literals rather than looked up. It matches the
                    ' seeded user and the Administrador profile only if RM_Utilizador and
                    ' RM_Perfil were seeded from empty before this runs. If they were not, the
                    ' insert still succeeds, because there is no constraint, but it may point at
                    ' other rows.
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Apagado is a nullable bit, so a teacher can stay as a row flagged 1 instead of
                ' being deleted. NULL and 0 are different values: a filter on Apagado = 0 leaves
                ' out rows where the flag was never set.
                Case "D_Professor"

                    ' NumeroContribuinte is text, so leading characters are kept. NumBI is int, so
                    ' BI numbers must be numeric.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Professor INT IDENTITY PRIMARY KEY, " &
                                            "Nome VARCHAR(255) NULL, " &
                                            "NomeReduzido VARCHAR(50) NULL, " &
                                            "NumeroContribuinte VARCHAR(50) NULL, " &
                                            "Email VARCHAR(255) NULL, " &
                                            "Apagado BIT NULL, " &
                                            "Telefone VARCHAR(50) NULL, " &
                                            "NumBI INT NULL, " &
                                            "FK_Escola INT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' School-year names grouped by level. The seed writes 16 rows in one batch.
                ' FK_NivelEnsino is 1 for P3 to P6, 2 for years 1 to 4, 3 for 5 and 6, 4 for 7 to
                ' 9, and 5 for 10 to 12.
                Case "D_NomeAnoEscolar"

                    ' Designacao is VARCHAR(10), enough for labels such as P3 or 12. OrdemNoNivel
                    ' is an int, so sorting by it is numeric (2 before 10). Sorting by Designacao
                    ' would be textual, putting '10' before '2'.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_NomeAnoEscolar INT IDENTITY PRIMARY KEY, " &
                                            "Designacao VARCHAR(10) NULL, " &
                                            "OrdemNoNivel INT NULL, " &
                                            "FK_NivelEnsino INT NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Criar valores para a tabela
                    TextoComando = "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('P3', 1, 1);"
                    ' Each INSERT is appended with its own trailing semicolon, and the last one
                    ' has none. ExecuteSQL then sends the whole string as one command, so all 16
                    ' statements travel together.
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('P4', 2, 1);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('P5', 3, 1);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('P6', 4, 1);"
                    ' OrdemNoNivel restarts at 1 for level 2, so year '1' is written as (1, 1, 2),
                    ' first in its level.
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('1', 1, 2);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('2', 2, 2);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('3', 3, 2);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('4', 4, 2);"
                    ' From level 3 on, OrdemNoNivel equals the year number instead of restarting.
                    ' Year '5' is (5, 5, 3) and '6' is (6, 6, 3). Order within a level still
                    ' rises, but the first year of levels 3, 4 and 5 has order 5, 7 and 10.
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('5', 5, 3);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('6', 6, 3);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('7', 7, 4);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('8', 8, 4);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('9', 9, 4);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('10', 10, 5);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('11', 11, 5);"
                    ' Final statement of the batch, with no semicolon. A row added after it needs
                    ' a semicolon here so the statements stay separated.
                    TextoComando += "INSERT INTO " & NomeTabela & " (Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES ('12', 12, 5)"
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' School-year table seeded with one active year. Activo and PeriodoActivo record
                ' which year, and which of its periods, are current. The period start and end
                ' dates are fixed columns for three periods, so this layout gives a year exactly
                ' three periods.
                Case "D_AnoLectivo"

                    ' Ano is an int, suited to lookups and arithmetic, while AnoLectivo holds a
                    ' text label. The writer of each row must keep the two in step, since nothing
                    ' derives one from the other.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_AnoLectivo INT IDENTITY PRIMARY KEY, " &
                                            "FK_Escola INT NULL, " &
                                            "Ano INT NULL, " &
                                            "AnoLectivo VARCHAR(50) NULL, " &
                                            "Activo BIT NULL, " &
                                            "PeriodoActivo INT NULL, " &
                                            "P1DataInicio DATETIME NULL, " &
                                            "P1DataFim DATETIME NULL, " &
                                            "P2DataInicio DATETIME NULL, " &
                                            "P2DataFim DATETIME NULL, " &
                                            "P3DataInicio DATETIME NULL, " &
                                            "P3DataFim DATETIME NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Criar ano lectivo 2008/09 ( correspondente ao actual ano lectivo 2008/2009 )
                    TextoComando = "INSERT INTO [dbo].[" & NomeTabela & "] (FK_Escola, Ano, AnoLectivo, Activo, PeriodoActivo, P1DataInicio, P1DataFim, P2DataInicio, P2DataFim, P3DataInicio, P3DataFim)" &
                                            " VALUES (1, 2008, '2008/09', 1, 1, CONVERT(DATETIME,'01-09-2008',105), CONVERT(DATETIME,'31-12-2008',105), CONVERT(DATETIME,'01-01-2009',105), CONVERT(DATETIME,'13-04-2009',105), CONVERT(DATETIME,'14-04-2009',105), CONVERT(DATETIME,'31-08-2009',105))"
                    ' Dates are passed as dd-mm-yyyy strings through CONVERT with style 105, which
                    ' fixes the day-month order. The insert therefore reads the same under any
                    ' server language or DATEFORMAT setting. The row has FK_Escola 1, Activo 1 and
                    ' PeriodoActivo 1. On a fresh identity it gets PK_AnoLectivo 1, the key the
                    ' D_AnoLectivoTempoLectivo seed uses.
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Class slots per school year. Each row gives the slot number Tempo and its start
                ' and end times as text. The seed adds 15 slots, all for FK_AnoLectivo 1.
                Case "D_AnoLectivoTempoLectivo"

                    ' HoraInicio and HoraTermo are VARCHAR(50), not time types, so comparisons
                    ' between them are textual. They order correctly only because every seeded
                    ' value uses two-digit HH:MM, for example '09:05' < '10:10'.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_AnoLectivoTempoLectivo INT IDENTITY PRIMARY KEY, " &
                                            "FK_AnoLectivo INT NULL, " &
                                            "Tempo INT NULL, " &
                                            "HoraInicio VARCHAR(50) NULL, " &
                                            "HoraTermo VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' Popular tabela
                    TextoComando = "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 1, '08:20', '09:05');"
                    ' Every timed slot lasts 45 minutes. Slot 1 runs 08:20 to 09:05, and slot 2
                    ' starts at that same 09:05, so consecutive slots can touch.
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 2, '09:05', '09:50');"
                    ' Slot 3 starts at 10:10, twenty minutes after slot 2 ends at 09:50. Gaps
                    ' between slots are stored in the data; they cannot be derived from the slot
                    ' number.
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 3, '10:10', '10:55');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 4, '10:55', '11:40');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 5, '11:50', '12:35');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 6, '12:35', '13:20');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 7, '13:25', '14:10');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 8, '14:10', '14:55');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 9, '15:05', '15:50');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 10, '15:50', '16:35');"
                    ' Slot 11 starts at 16:50, fifteen minutes after slot 10 ends at 16:35.
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 11, '16:50', '17:35');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 12, '17:35', '18:20');"
                    ' Slots 13 to 15 exist but have empty strings for both times. Code reading
                    ' these rows must expect '' rather than NULL for a slot without hours.
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 13, '', '');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 14, '', '');"
                    TextoComando += "INSERT INTO " & NomeTabela & " (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo) VALUES (1, 15, '', '')"
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Tipo is an int whose values are set by the code that writes the row. Place,
                ' profession and employment links are plain int keys without constraints.
                Case "D_EncarregadoEducacao"

                    ' NIF is int, so a number above 2,147,483,647, or one with letters, cannot be
                    ' stored.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_EncarregadoEducacao INT IDENTITY PRIMARY KEY, " &
                                            "Tipo INT NULL, " &
                                            "Nome VARCHAR(255) NULL, " &
                                            "Residencia VARCHAR(255) NULL, " &
                                            "FK_CodigoPostal INT NULL, " &
                                            "Telefone VARCHAR(50) NULL, " &
                                            "Telemovel VARCHAR(50) NULL, " &
                                            "Fax VARCHAR(50) NULL, " &
                                            "Email VARCHAR(255) NULL, " &
                                            "NIF INT NULL, " &
                                            "FK_Nacionalidade INT NULL, " &
                                            "FK_Naturalidade INT NULL, " &
                                            "FK_Distrito INT NULL, " &
                                            "FK_Concelho INT NULL, " &
                                            "FK_Freguesia INT NULL, " &
                                            "FK_FormacaoProfissional INT NULL, " &
                                            "FK_Profissao INT NULL, " &
                                            "FK_SituacaoEmprego INT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Vaccine types, seeded with eight entries: five with Obrigatoria 1, then three
                ' with 0. On a fresh identity their keys run from 1 to 8 in the order of the
                ' inserts.
                Case "D_TipoVacina"
                    ' Data_Hora_Alt, ID_Utilizador and ID_Posto follow the same change-tracking
                    ' layout as I_BoletimVacinas rather than the CreatedOn columns. The seed
                    ' leaves all three NULL.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_TipoVacina INT IDENTITY PRIMARY KEY, " &
                                    "Vacina VARCHAR(255) NULL, " &
                                    "Obrigatoria BIT NULL, " &
                                    "ID_Utilizador INT NULL, " &
                                    "ID_Posto INT NULL, " &
                                    "Data_Hora_Alt DATETIME NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    ' The eight inserts form one semicolon-separated batch run by a single
                    ' ExecuteSQL. The names are upper case with accented letters, so the column's
                    ' code page must carry those characters for them to be stored intact.
                    TextoComando = "INSERT INTO " & NomeTabela & " (Vacina, Obrigatoria) VALUES ('VACINAÇAO ANTITETANO (T)', 1);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Vacina, Obrigatoria) VALUES ('VACINAÇÃO COM B.C.G.', 1);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Vacina, Obrigatoria) VALUES ('VACINAÇÃO DUPLA(DIFTERIA E TETANO)', 1);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Vacina, Obrigatoria) VALUES ('VACINAÇÃO ANTI-DIFTERICA', 1);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Vacina, Obrigatoria) VALUES ('VACINAÇÃO ANTI-TETÂNICA', 1);"
                    ' First entry with Obrigatoria 0. This insert and the two after it are the
                    ' non-mandatory types.
                    TextoComando += "INSERT INTO " & NomeTabela & " (Vacina, Obrigatoria) VALUES ('OUTRAS IMUNIZAÇOES', 0);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Vacina, Obrigatoria) VALUES ('VACINAÇÃO VAHB', 0);"
                    TextoComando += "INSERT INTO " & NomeTabela & " (Vacina, Obrigatoria) VALUES ('VACINAÇÃO VASPR', 0)"
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Mapping table, scoped per school through FK_Escola, that pairs an external
                ' vaccine key with FK_Vacina. No unique constraint exists, so the same pair can be
                ' stored more than once.
                Case "D_TipoVacinaCorrespondeWinga"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                     "PK_TipoVacinaWinga INT IDENTITY PRIMARY KEY, " &
                                     "FK_Escola INT NULL, " &
                                     "FK_VacinaWinga INT NULL, " &
                                     "FK_Vacina INT NULL" &
                                     ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Links a user (FK_Utilizador) to a school of a grouping (FK_EscolaAgrupamento),
                ' one row per pairing. D_CoordenadorEscolaAgrupamento below instead links by
                ' teacher and school year.
                Case "D_CoordenadorEscolas"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                     "PK_CoordenadorEscola INT IDENTITY PRIMARY KEY, " &
                                     "FK_Utilizador INT NULL, " &
                                     "FK_EscolaAgrupamento INT NULL, " &
                                     "CreatedOn DATETIME NULL, " &
                                     "CreatedBy VARCHAR(50) NULL, " &
                                     "ModifiedOn DATETIME NULL, " &
                                     "ModifiedBy VARCHAR(50) NULL" &
                                     ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' The CREATE text names the table directly instead of using NomeTabela. Because
                ' this branch runs only when NomeTabela equals that same literal, the result is
                ' the same table. Renaming the Case label without changing the literal would still
                ' create the table under the old name.
                Case "D_LigacaoUtilizadorProfessor"

                    ' Unlike the other tables, both link columns are NOT NULL, so every insert
                    ' must supply FK_Utilizador and FK_Professor. The key is an explicit clustered
                    ' primary key on the PRIMARY filegroup with IDENTITY(1,1) spelled out. SQL
                    ' Server gives the same result by default for the shorter IDENTITY PRIMARY KEY
                    ' form used elsewhere.
                    TextoComando = "CREATE TABLE [dbo].[D_LigacaoUtilizadorProfessor]" &
                                   "(" &
                                   "[PK_LigacaoUtilizadorProfessor] [int] IDENTITY(1,1) NOT NULL, " &
                                   "[FK_Utilizador] [int] NOT NULL, " &
                                   "[FK_Professor] [int] NOT NULL, " &
                                   "PRIMARY KEY CLUSTERED " &
                                   "(" &
                                   " [PK_LigacaoUtilizadorProfessor] Asc " &
                                   ") ON [PRIMARY] " &
                                   ") ON [PRIMARY]"

                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' School history of a student, one row per year. Rows hold both keys
                ' (FK_AnoEscolar, FK_NivelEscolar) and copied text (NomeEscola, NomeAnoEscolar,
                ' NomeNivelEscolar), so a row keeps its text even if the referenced rows later
                ' change. RegistoManual is a nullable bit left to the writer.
                Case "D_PercursoEscolarAluno"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_PercursoEscolarAluno INT IDENTITY PRIMARY KEY, " &
                                            "FK_Aluno INT NULL, " &
                                            "AnoLectivo INT NULL, " &
                                            "AnoLectivoTexto VARCHAR(50) NULL, " &
                                            "NomeEscola VARCHAR(255) NULL, " &
                                            "FK_AnoEscolar INT NULL, " &
                                            "NomeAnoEscolar VARCHAR(50) NULL, " &
                                            "FK_NivelEscolar INT NULL, " &
                                            "NomeNivelEscolar VARCHAR(50) NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Four pairs of year columns, one pair per school year 1 to 4, each holding an int
                ' and a text label. The layout fixes four years per row; any further year would
                ' need new columns.
                Case "D_Habilitacoes1Ciclo"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Habilitacoes1Ciclo INT IDENTITY PRIMARY KEY, " &
                                            "FK_Aluno INT NULL, " &
                                            "FK_NivelEscolar INT NULL, " &
                                            "FK_Curriculo INT NULL, " &
                                            "NomeCurriculo VARCHAR(255) NULL, " &
                                            "AnoLect1Ano INT NULL, " &
                                            "AnoLect1AnoTexto VARCHAR(50) NULL, " &
                                            "AnoLect2Ano INT NULL, " &
                                            "AnoLect2AnoTexto VARCHAR(50) NULL, " &
                                            "AnoLect3Ano INT NULL, " &
                                            "AnoLect3AnoTexto VARCHAR(50) NULL, " &
                                            "AnoLect4Ano INT NULL, " &
                                            "AnoLect4AnoTexto VARCHAR(50) NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Same layout as the first-cycle table, but with two year pairs, for years 5 and
                ' 6. The per-subject rows in D_Habilitacoes2CicloNotas refer to it through
                ' FK_Habilitacoes2Ciclo.
                Case "D_Habilitacoes2Ciclo"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Habilitacoes2Ciclo INT IDENTITY PRIMARY KEY, " &
                                            "FK_Aluno INT NULL, " &
                                            "FK_NivelEscolar INT NULL, " &
                                            "FK_Curriculo INT NULL, " &
                                            "NomeCurriculo VARCHAR(255) NULL, " &
                                            "AnoLect5Ano INT NULL, " &
                                            "AnoLect5AnoTexto VARCHAR(50) NULL, " &
                                            "AnoLect6Ano INT NULL, " &
                                            "AnoLect6AnoTexto VARCHAR(50) NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' One row per subject of a second-cycle record. Grades are FLOAT, so fractional
                ' values such as 3.5 fit, and exact equality tests on them are subject to
                ' floating-point rounding.
                Case "D_Habilitacoes2CicloNotas"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Habilitacoes2CicloNotas INT IDENTITY PRIMARY KEY, " &
                                            "FK_Habilitacoes2Ciclo INT NULL, " &
                                            "FK_Disciplina INT NULL, " &
                                            "NomeDisciplina VARCHAR(255) NULL, " &
                                            "Nota5Ano FLOAT NULL, " &
                                            "Nota6Ano FLOAT NULL, " &
                                            "NotaExame FLOAT NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Year pairs for years 7 to 9, plus Media (FLOAT) and DataDiploma. Media is a
                ' stored column, not computed from the grade rows, so it changes only when the
                ' writer updates it.
                Case "D_Habilitacoes3Ciclo"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Habilitacoes3Ciclo INT IDENTITY PRIMARY KEY, " &
                                            "FK_Aluno INT NULL, " &
                                            "FK_NivelEscolar INT NULL, " &
                                            "FK_Curriculo INT NULL, " &
                                            "NomeCurriculo VARCHAR(255) NULL, " &
                                            "AnoLect7Ano INT NULL, " &
                                            "AnoLect7AnoTexto VARCHAR(50) NULL, " &
                                            "AnoLect8Ano INT NULL, " &
                                            "AnoLect8AnoTexto VARCHAR(50) NULL, " &
                                            "AnoLect9Ano INT NULL, " &
                                            "AnoLect9AnoTexto VARCHAR(50) NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "Media FLOAT NULL, " &
                                            "DataDiploma DATETIME NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Grades for years 7, 8 and 9 and NotaExame, each a nullable FLOAT. A NULL grade
                ' is distinct from 0.
                Case "D_Habilitacoes3CicloNotas"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Habilitacoes3CicloNotas INT IDENTITY PRIMARY KEY, " &
                                            "FK_Habilitacoes3Ciclo INT NULL, " &
                                            "FK_Disciplina INT NULL, " &
                                            "NomeDisciplina VARCHAR(255) NULL, " &
                                            "Nota7Ano FLOAT NULL, " &
                                            "Nota8Ano FLOAT NULL, " &
                                            "Nota9Ano FLOAT NULL, " &
                                            "NotaExame FLOAT NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Many-to-many link with one row per school and teaching level, so a school
                ' offering three levels has three rows.
                Case "D_EscolasAgrupamentoNivelEnsino"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_EscolasAgrupamentoNivelEnsino INT IDENTITY PRIMARY KEY, " &
                                            "FK_EscolaAgrupamento INT NULL, " &
                                            "FK_NivelEnsino INT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Per-student credentials keyed by FK_Aluno. Login has no unique constraint, so
                ' the database does not enforce uniqueness of logins across students.
                Case "LoginDoAluno"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_LoginDoAluno INT IDENTITY PRIMARY KEY, " &
                                            "FK_Aluno INT NULL, " &
                                            "Login VARCHAR(50) NULL, " &
                                            "Password VARCHAR(50) NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Timetable versions for a class. NumeroHorario numbers them, and Inicio and Termo
                ' bound the dates each one covers. Nothing in the table stops two versions of the
                ' same FK_Turma from overlapping in time.
                Case "H_HorarioTurma"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_HorarioTurma INT IDENTITY PRIMARY KEY, " &
                                    "NumeroHorario INT NULL, " &
                                    "Inicio DATETIME NULL, " &
                                    "Termo DATETIME NULL, " &
                                    "FK_Turma INT NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' One cell of a class timetable. FK_HorarioTurma picks the version, FK_Tempo a
                ' slot and DiaSemana a weekday. DiaSemana is an int whose numbering is set by the
                ' code that writes it.
                Case "H_Horario"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_Horario INT IDENTITY PRIMARY KEY, " &
                                    "FK_HorarioTurma INT NULL, " &
                                    "FK_Tempo INT NULL, " &
                                    "DiaSemana INT NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Rows hang off a timetable cell through FK_Horario and carry FK_MatrizCurricular
                ' and FK_Sala. Activa is a nullable bit, so a row can be turned off without
                ' deleting it.
                Case "H_HorarioDisciplina"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_HorarioDisciplina INT IDENTITY PRIMARY KEY, " &
                                    "FK_Horario INT NULL, " &
                                    "FK_MatrizCurricular INT NULL, " &
                                    "Activa BIT NULL, " &
                                    "FK_Sala INT NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Rooms have no school column, so this one list serves the whole database. Sala
                ' takes 100 characters and Abreviatura 50.
                Case "H_Sala"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_Sala INT IDENTITY PRIMARY KEY, " &
                                    "Sala VARCHAR(100) NULL, " &
                                    "Abreviatura VARCHAR(50) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Settings per school, one row per FK_Escola, made of nullable bit switches and
                ' SMTP text fields. A NULL switch is neither on nor off, so each reader must
                ' decide how to treat it.
                Case "D_Configuracao"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_Configuracao INT IDENTITY PRIMARY KEY, " &
                                    "FK_Escola INT NULL, " &
                                    "NumeroNaPautaProcesso BIT NULL, " &
                                    "TotalFaltasPorAnoLectivo BIT NULL, " &
                                    "SMTP VARCHAR(50) NULL, " &
                                    "LoginSMTP VARCHAR(50) NULL, " &
                                    "PasswSMTP VARCHAR(50) NULL, " &
                                    "UsaProgramaWinga BIT NULL, " &
                                    "UsaProgramaGestRec BIT NULL, " &
                                    "UsaProgramaGestRecP BIT NULL, " &
                                    "MarcacaoSumariosDiaria BIT NULL, " &
                                    "SumariosObrigatoriosFaltas BIT NULL, " &
                                    "DTPodeApagarFaltasDiscMaterial BIT NULL, " &
                                    "TotalAulasFaltasPorPeriodo BIT NULL, " &
                                    "UsaSige2 BIT NULL, " &
                                    "UsaSige3 BIT NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Timetable entries pinned to a calendar date rather than a weekday. TempoLectivo,
                ' FK_MatrizCurricular, FK_Sala and FK_Turma are NOT NULL DEFAULT 0. An insert that
                ' omits them stores 0, while an explicit NULL is rejected, so 0 is what those
                ' columns hold when nothing is supplied.
                Case "H_HorarioDatas"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_HorarioDatas INT IDENTITY PRIMARY KEY, " &
                                    "Data DATETIME NULL, " &
                                    "TempoLectivo INT NOT NULL DEFAULT 0, " &
                                    "FK_MatrizCurricular INT NOT NULL DEFAULT 0, " &
                                    "FK_Sala INT NOT NULL DEFAULT 0, " &
                                    "FK_Turma INT NOT NULL DEFAULT 0, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Instead of year pairs, this table stores a course (FK_Curso, NomeCurso), ECT and
                ' PAF as FLOAT, AnoConclusao, DataDiploma and three stored averages. All of these
                ' are written by the application; none is computed here.
                Case "D_Habilitacoes2CicloCEF"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Habilitacoes2CicloCEF INT IDENTITY PRIMARY KEY, " &
                                            "FK_Aluno INT NULL, " &
                                            "FK_Curso INT NULL, " &
                                            "NomeCurso VARCHAR(255) NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "ECT FLOAT NULL, " &
                                            "PAF FLOAT NULL, " &
                                            "AnoConclusao INT NULL, " &
                                            "DataDiploma DATETIME NULL, " &
                                            "MediaSociocultural FLOAT NULL, " &
                                            "MediaCientifica FLOAT NULL, " &
                                            "MediaTecnologica FLOAT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Subject grades for D_Habilitacoes2CicloCEF, linked by FK_Habilitacoes2CicloCEF.
                ' It has grades for years 5 and 6 but, unlike the third-cycle course grades, no
                ' exam column.
                Case "D_Habilitacoes2CicloNotasCEF"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Habilitacoes2CicloNotasCEF INT IDENTITY PRIMARY KEY, " &
                                            "FK_Habilitacoes2CicloCEF INT NULL, " &
                                            "FK_Disciplina INT NULL, " &
                                            "NomeDisciplina VARCHAR(255) NULL, " &
                                            "Nota5Ano FLOAT NULL, " &
                                            "Nota6Ano FLOAT NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Same column set as D_Habilitacoes2CicloCEF, with its own key name. Keeping the
                ' two layouts alike means changing both CREATE texts.
                Case "D_Habilitacoes3CicloCEF"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Habilitacoes3CicloCEF INT IDENTITY PRIMARY KEY, " &
                                            "FK_Aluno INT NULL, " &
                                            "FK_Curso INT NULL, " &
                                            "NomeCurso VARCHAR(255) NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "ECT FLOAT NULL, " &
                                            "PAF FLOAT NULL, " &
                                            "AnoConclusao INT NULL, " &
                                            "DataDiploma DATETIME NULL, " &
                                            "MediaSociocultural FLOAT NULL, " &
                                            "MediaCientifica FLOAT NULL, " &
                                            "MediaTecnologica FLOAT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Grades cover years 8 and 9 plus an exam, with no year 7 column, unlike
                ' D_Habilitacoes3CicloNotas.
                Case "D_Habilitacoes3CicloNotasCEF"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_Habilitacoes3CicloNotasCEF INT IDENTITY PRIMARY KEY, " &
                                            "FK_Habilitacoes3CicloCEF INT NULL, " &
                                            "FK_Disciplina INT NULL, " &
                                            "NomeDisciplina VARCHAR(255) NULL, " &
                                            "Nota8Ano FLOAT NULL, " &
                                            "Nota9Ano FLOAT NULL, " &
                                            "NotaExame FLOAT NULL, " &
                                            "RegistoManual BIT NULL, " &
                                            "CreatedOn DATETIME NULL, " &
                                            "CreatedBy VARCHAR(50) NULL, " &
                                            "ModifiedOn DATETIME NULL, " &
                                            "ModifiedBy VARCHAR(50) NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' Assigns a teacher (FK_Professor) to a school of a grouping for a school year.
                Case "D_CoordenadorEscolaAgrupamento"
                    ' The columns here omit NULL and NOT NULL. Their nullability therefore follows
                    ' the session and database ANSI null default settings when the table is
                    ' created, rather than being fixed by this text. The other branches state NULL
                    ' explicitly.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_CoordenadorEscolaAgrupamento INT IDENTITY PRIMARY KEY, " &
                                            "FK_Professor INT, " &
                                            "FK_EscolaAgrupamento INT, " &
                                            "FK_AnoLectivo INT, " &
                                            "CreatedOn DATETIME, " &
                                            "CreatedBy VARCHAR(50), " &
                                            "ModifiedOn DATETIME, " &
                                            "ModifiedBy VARCHAR(50))"

                    ExecuteSQL(ConnString.Ident, TextoComando)


                ' Year pairs for years 10 to 12, plus Media, DataDiploma and a Transita bit per
                ' year. D_HabilitacoesSecundario_Log has an initial and a current column for each
                ' of those three bits.
                Case "D_HabilitacoesSecundario"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_HabilitacoesSecundario INT IDENTITY PRIMARY KEY, " &
                                    "FK_Aluno INT NULL, " &
                                    "FK_NivelEscolar INT NULL, " &
                                    "FK_Curriculo INT NULL, " &
                                    "NomeCurriculo VARCHAR(255) NULL, " &
                                    "AnoLect10Ano INT NULL, " &
                                    "AnoLect10AnoTexto VARCHAR(50) NULL, " &
                                    "AnoLect11Ano INT NULL, " &
                                    "AnoLect11AnoTexto VARCHAR(50) NULL, " &
                                    "AnoLect12Ano INT NULL, " &
                                    "AnoLect12AnoTexto VARCHAR(50) NULL, " &
                                    "RegistoManual BIT NULL, " &
                                    "Media FLOAT NULL, " &
                                    "DataDiploma DATETIME NULL, " &
                                    "Transita10Ano BIT NULL, " &
                                    "Transita11Ano BIT NULL, " &
                                    "Transita12Ano BIT NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Unlike the other grade tables, every grade column here is VARCHAR(50), so
                ' non-numeric marks fit. Sorting or averaging needs a conversion, because as text
                ' '9' sorts after '18'.
                Case "D_HabilitacoesSecundarioNotas"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_HabilitacoesSecundarioNotas INT IDENTITY PRIMARY KEY, " &
                                    "FK_HabilitacoesSecundario INT NULL, " &
                                    "FK_Disciplina INT NULL, " &
                                    "NomeDisciplina VARCHAR(255) NULL, " &
                                    "Nota10Ano VARCHAR(50) NULL, " &
                                    "Nota11Ano VARCHAR(50) NULL, " &
                                    "Nota12Ano VARCHAR(50) NULL, " &
                                    "NotaExame VARCHAR(50) NULL, " &
                                    "RegistoManual BIT NULL, " &
                                    "NotaFinal VARCHAR(50) NULL, " &
                                    "DataConclusao DATETIME NULL, " &
                                    "Conclusao VARCHAR(50) NULL, " &
                                    "FK_GrupoOpcaoDisciplinar INT NULL, " &
                                    "FK_TipoDisciplina INT NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' Each log row stores Utilizador, IP and DataHora, plus an initial and a current
                ' value for each of the three Transita bits. One row can therefore record a change
                ' to any combination of the three years.
                Case "D_HabilitacoesSecundario_Log"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                            "PK_HabilitacoesSecundario_Log INT IDENTITY PRIMARY KEY, " &
                                            "FK_HabilitacoesSecundario INT NULL, " &
                                            "IP VARCHAR(50) NULL, " &
                                            "Utilizador VARCHAR(50) NULL, " &
                                            "DataHora DATETIME NULL, " &
                                            "ValorInicialTransita10Ano BIT NULL, " &
                                            "ValorActualTransita10Ano BIT NULL, " &
                                            "ValorInicialTransita11Ano BIT NULL, " &
                                            "ValorActualTransita11Ano BIT NULL, " &
                                            "ValorInicialTransita12Ano BIT NULL, " &
                                            "ValorActualTransita12Ano BIT NULL" &
                                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' The third-cycle grade layout plus FK_Habilitacoes3CicloNotas, Ordem and
                ' FK_Habilitacoes3Ciclo. CorrigeNomeFisicoQuimicaHabilitacoes3Ciclo is called
                ' right after the CREATE inside this branch. It therefore runs once, in the call
                ' that creates this table, and is skipped on every later call because the early
                ' return fires.
                Case "D_Habilitacoes3CicloNotasRegistosAlteradosFQ"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_Habilitacoes3CicloNotasRegistosAlteradosFQ INT IDENTITY PRIMARY KEY, " &
                                    "FK_Habilitacoes3CicloNotas INT NULL, " &
                                    "FK_Habilitacoes3Ciclo INT NULL, " &
                                    "FK_Disciplina INT NULL, " &
                                    "NomeDisciplina VARCHAR(255) NULL, " &
                                    "Nota7Ano FLOAT NULL, " &
                                    "Nota8Ano FLOAT NULL, " &
                                    "Nota9Ano FLOAT NULL, " &
                                    "NotaExame FLOAT NULL, " &
                                    "RegistoManual BIT NULL, " &
                                    "Ordem INT NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                    'Corrige tabela
                    CorrigeNomeFisicoQuimicaHabilitacoes3Ciclo()

                ' Log of e-mails. TextoEmail is TEXT, which holds long bodies but cannot be
                ' compared with = or used in ORDER BY. EnvioComSucesso is stored per row, so
                ' unsuccessful sends have rows too.
                Case "E_EmailEnviado"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_EmailEnviado INT IDENTITY PRIMARY KEY, " &
                                    "Programa VARCHAR(50) NULL, " &
                                    "FK_Turma INT NULL, " &
                                    "FK_Professor INT NULL, " &
                                    "NIFProfessor INT NULL, " &
                                    "DataEnvio DATETIME NULL, " &
                                    "EmailDe VARCHAR(255) NULL, " &
                                    "EmailPara VARCHAR(255) NULL, " &
                                    "Assunto VARCHAR(255) NULL, " &
                                    "TextoEmail TEXT NULL, " &
                                    "NomeDestinatario VARCHAR(255) NULL, " &
                                    "EnvioComSucesso BIT NULL, " &
                                    "FK_Utilizador INT NULL, " &
                                    "TipoUtilizador VARCHAR(255) NULL, " &
                                    "EnderecoIP VARCHAR(50) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Repeats the E_EmailEnviado columns, adds FK_EmailEnviado and Anexos, and adds
                ' who removed the row and from where: FK_UtilizadorApagou, TipoUtilizadorApagou
                ' and EnderecoIPApagou. A column added to E_EmailEnviado needs the same column
                ' here for the copy to carry it.
                Case "E_EmailApagado"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_EmailApagado INT IDENTITY PRIMARY KEY, " &
                                    "FK_EmailEnviado INT NULL, " &
                                    "Programa VARCHAR(50) NULL, " &
                                    "FK_Turma INT NULL, " &
                                    "FK_Professor INT NULL, " &
                                    "NIFProfessor INT NULL, " &
                                    "DataEnvio DATETIME NULL, " &
                                    "EmailDe VARCHAR(255) NULL, " &
                                    "EmailPara VARCHAR(255) NULL, " &
                                    "Assunto VARCHAR(255) NULL, " &
                                    "TextoEmail TEXT NULL, " &
                                    "NomeDestinatario VARCHAR(255) NULL, " &
                                    "EnvioComSucesso BIT NULL, " &
                                    "Anexos VARCHAR(255) NULL, " &
                                    "FK_Utilizador INT NULL, " &
                                    "TipoUtilizador VARCHAR(255) NULL, " &
                                    "EnderecoIP VARCHAR(50) NULL, " &
                                    "FK_UtilizadorApagou INT NULL, " &
                                    "TipoUtilizadorApagou VARCHAR(255) NULL, " &
                                    "EnderecoIPApagou VARCHAR(50) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' Sender and recipient are each identified by two int keys and a NIF text. Apagado
                ' and ApagadoDestinatario are separate bits, so each side's flag can be set
                ' without touching the other.
                Case "P_NotificacaoProfessor"

                    ' Assunto and Notificacao are VARCHAR(8000), the largest non-MAX varchar size,
                    ' so longer text fails on insert. Data is a DATETIME, while Hora is separate
                    ' text.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                                "PK_NotificacaoProfessor INT IDENTITY PRIMARY KEY, " &
                                                "FK_ProfessorAlunos INT NULL, " &
                                                "FK_ProfessorProfissional INT NULL, " &
                                                "NIFProfessor VARCHAR(100) NULL, " &
                                                "Data DATETIME NULL, " &
                                                "Assunto VARCHAR(8000) NULL, " &
                                                "Notificacao VARCHAR(8000) NULL, " &
                                                "FK_ProfessorDestinatarioAlunos INT NULL, " &
                                                "FK_ProfessorDestinatarioProfissional INT NULL, " &
                                                "NIFProfessorDestinatario VARCHAR(100) NULL, " &
                                                "Hora VARCHAR(50) NULL, " &
                                                "Apagado BIT NULL, " &
                                                "ApagadoDestinatario BIT NULL, " &
                                                "CreatedOn DATETIME NULL, " &
                                                "CreatedBy VARCHAR(50) NULL, " &
                                                "ModifiedOn DATETIME NULL, " &
                                                "ModifiedBy VARCHAR(50) NULL" &
                                                ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Carries the notice fields plus FK_NotificacaoProfessor, Utilizador and IP. It
                ' keeps CreatedOn and CreatedBy but has no Modified columns and no Apagado flags.
                Case "P_NotificacaoApagadaProfessorLog"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                                "PK_NotificacaoApagadaProfessorLog INT IDENTITY PRIMARY KEY, " &
                                                "Utilizador VARCHAR(250) NULL, " &
                                                "IP VARCHAR(100) NULL, " &
                                                "FK_NotificacaoProfessor INT NULL, " &
                                                "FK_ProfessorAlunos INT NULL, " &
                                                "FK_ProfessorProfissional INT NULL, " &
                                                "NIFProfessor VARCHAR(100) NULL, " &
                                                "Data DATETIME NULL, " &
                                                "Assunto VARCHAR(8000) NULL, " &
                                                "Notificacao VARCHAR(8000) NULL, " &
                                                "FK_ProfessorDestinatarioAlunos INT NULL, " &
                                                "FK_ProfessorDestinatarioProfissional INT NULL, " &
                                                "NIFProfessorDestinatario VARCHAR(100) NULL, " &
                                                "Hora VARCHAR(50) NULL, " &
                                                "CreatedOn DATETIME NULL, " &
                                                "CreatedBy VARCHAR(50) NULL" &
                                                ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)


                ' Stores, per student (FK_IdentAluno), the two Codigo_Socio values under the same
                ' column names as I_IdentAluno. Rows can be joined back on FK_IdentAluno =
                ' PK_IdentAluno.
                Case "Tmp_I_IdentAluno_ProfissoesAlteradas"
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                        "PK_IdentAluno_ProfissoesAlteradas INT IDENTITY PRIMARY KEY, " &
                                        "FK_IdentAluno INT NULL, " &
                                        "Codigo_Socio_Pai INT NULL, " &
                                        "Codigo_Socio_Mae INT NULL)"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Same pattern for guardians: FK_EncarregadoEducacao with the FK_Profissao column
                ' of D_EncarregadoEducacao. Despite the Tmp_ prefix it is an ordinary permanent
                ' table, since only names starting with # are temporary in SQL Server.
                Case "Tmp_D_EncarregadoEducacao_ProfissoesAlteradas"
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_EncarregadoEducacao_ProfissoesAlteradas INT IDENTITY PRIMARY KEY, " &
                                    "FK_EncarregadoEducacao INT NULL, " &
                                    "FK_Profissao INT NULL)"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Slot grid like D_AnoLectivoTempoLectivo, but keyed by an AnoLectivo int rather
                ' than FK_AnoLectivo, and with a Grelha label, so one year can hold several named
                ' grids. This branch seeds no rows.
                Case "D_AnoLectivoGrelha"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                        "PK_AnoLectivoGrelha INT IDENTITY PRIMARY KEY, " &
                                        "AnoLectivo INT NULL, " &
                                        "Tempo INT NULL, " &
                                        "HoraInicio VARCHAR(50) NULL, " &
                                        "HoraTermo VARCHAR(50) NULL, " &
                                        "Grelha VARCHAR(255) NULL)"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Suppliers per school. NIF and NIB are text, ValidadeSS and ValidadeFinancas are
                ' dates, and Activo is a nullable bit.
                Case "F_Fornecedor"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                        "PK_Fornecedor INT IDENTITY PRIMARY KEY, " &
                                        "FK_Escola INT NULL, " &
                                        "Activo BIT NULL, " &
                                        "TipoFornecedor VARCHAR(50) NULL, " &
                                        "Nome VARCHAR(255) NULL, " &
                                        "NIF VARCHAR(50) NULL, " &
                                        "Morada VARCHAR(255) NULL, " &
                                        "FK_CodigoPostal INT NULL, " &
                                        "NIB VARCHAR(50) NULL, " &
                                        "Telefone VARCHAR(50) NULL, " &
                                        "Telemovel VARCHAR(50) NULL, " &
                                        "Fax VARCHAR(50) NULL, " &
                                        "Email VARCHAR(100) NULL, " &
                                        "ValidadeSS DATETIME NULL, " &
                                        "ValidadeFinancas DATETIME NULL, " &
                                        "Observacoes VARCHAR(255) NULL, " &
                                        "CreatedOn DATETIME NULL, " &
                                        "CreatedBy VARCHAR(50) NULL, " &
                                        "ModifiedOn DATETIME NULL, " &
                                        "ModifiedBy VARCHAR(50) NULL)"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Every F_Fornecedor column plus FK_Fornecedor. A column added to F_Fornecedor but
                ' not here would be missing from these rows.
                Case "F_FornecedorApagado"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                        "PK_FornecedorApagado INT IDENTITY PRIMARY KEY, " &
                                        "FK_Fornecedor INT NULL, " &
                                        "FK_Escola INT NULL, " &
                                        "Activo BIT NULL, " &
                                        "TipoFornecedor VARCHAR(50) NULL, " &
                                        "Nome VARCHAR(255) NULL, " &
                                        "NIF VARCHAR(50) NULL, " &
                                        "Morada VARCHAR(255) NULL, " &
                                        "FK_CodigoPostal INT NULL, " &
                                        "NIB VARCHAR(50) NULL, " &
                                        "Telefone VARCHAR(50) NULL, " &
                                        "Telemovel VARCHAR(50) NULL, " &
                                        "Fax VARCHAR(50) NULL, " &
                                        "Email VARCHAR(100) NULL, " &
                                        "ValidadeSS DATETIME NULL, " &
                                        "ValidadeFinancas DATETIME NULL, " &
                                        "Observacoes VARCHAR(255) NULL, " &
                                        "CreatedOn DATETIME NULL, " &
                                        "CreatedBy VARCHAR(50) NULL, " &
                                        "ModifiedOn DATETIME NULL, " &
                                        "ModifiedBy VARCHAR(50) NULL)"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Rows pair a teacher with FK_ActividadeNaoLectiva on a date and a slot number
                ' (TempoLectivo). Unlike H_HorarioDatas, every column here is nullable with no
                ' default.
                Case "H_HorarioProfessor"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                   "PK_HorarioProfessor INT IDENTITY PRIMARY KEY, " &
                                   "FK_Professor INT NULL, " &
                                   "FK_ActividadeNaoLectiva INT NULL, " &
                                   "Data DATETIME NULL, " &
                                   "TempoLectivo INT NULL, " &
                                   "CreatedOn DATETIME NULL, " &
                                   "CreatedBy VARCHAR(50) NULL, " &
                                   "ModifiedOn DATETIME NULL, " &
                                   "ModifiedBy VARCHAR(50) NULL" &
                                   ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' Mensagem is VARCHAR(255), so a longer message cannot be stored whole.
                ' NumeroEnvio is text, so a leading plus sign or zeros are kept.
                Case "S_SMSEnviado"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_SMSEnviado INT IDENTITY PRIMARY KEY, " &
                                    "Programa VARCHAR(50) NULL, " &
                                    "FK_Turma INT NULL, " &
                                    "FK_Aluno INT NULL, " &
                                    "FK_EncarregadoEducacao INT NULL, " &
                                    "FK_ProfessorEnviou INT NULL, " &
                                    "NIFProfessorEnviou VARCHAR(50) NULL, " &
                                    "DataEnvio DATETIME NULL, " &
                                    "NumeroEnvio VARCHAR(50) NULL, " &
                                    "Mensagem VARCHAR(255) NULL, " &
                                    "NomeDestinatario VARCHAR(255) NULL, " &
                                    "EnvioComSucesso BIT NULL, " &
                                    "ContaDeEnvio VARCHAR(255) NULL, " &
                                    "FK_Utilizador INT NULL, " &
                                    "TipoUtilizador VARCHAR(255) NULL, " &
                                    "EnderecoIP VARCHAR(50) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' Seeded with five designations. On a fresh identity they take keys 1 to 5 in the
                ' order of the String.Format calls, with Presencial first and Oficio last.
                Case "R_TipoRegisto"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_TipoRegisto INT IDENTITY PRIMARY KEY, " &
                                    "Designacao VARCHAR(255) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                    ' Template for one insert. String.Format puts the designation in place of {0}
                    ' between single quotes, and the trailing '; ' separates the statements once
                    ' they are joined. A designation containing an apostrophe would need it
                    ' doubled to stay valid SQL. CreatedOn gets GETDATE() and CreatedBy a fixed
                    ' label.
                    Dim cmd As String = "INSERT INTO R_TipoRegisto (Designacao, CreatedOn, CreatedBy) " &
                                        "VALUES ('{0}', GETDATE(), 'INOVAR +'); "

                    ' Popula tabela
                    TextoComando = String.Format(cmd, "Presencial") &
                                            String.Format(cmd, "Telefónico") &
                                            String.Format(cmd, "SMS") &
                                            String.Format(cmd, "Email") &
                                            String.Format(cmd, "Oficio")
                    ' The five formatted strings are joined and run as one batch. For example,
                    ' String.Format(cmd, "SMS") yields an insert with VALUES ('SMS', GETDATE(),
                    ' ...); followed by a space.
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' FK_Matricula ties each note to an enrolment and FK_TipoRegisto to an
                ' R_TipoRegisto key. Registo is TEXT, so notes can be long.
                Case "R_RegistoDirectorTurma"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_RegistoDirectorTurma INT IDENTITY PRIMARY KEY, " &
                                    "Data DATETIME NULL, " &
                                    "FK_TipoRegisto INT NULL, " &
                                    "Registo TEXT NULL, " &
                                    "FK_Matricula INT NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' Header row per school and school year, holding an external id
                ' (IDEscalaoNormalSIGE3) and a name for the normal escalão. The table below refers
                ' back to it through its FK_ column.
                Case "D_EquivEscalaoSIGE3"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_EquivEscalaoSIGE3 INT IDENTITY PRIMARY KEY, " &
                                    "FK_Escola INT NULL, " &
                                    "AnoLectivo INT NULL, " &
                                    "IDEscalaoNormalSIGE3 INT NULL, " &
                                    "EscalaoNormalSIGE3 VARCHAR(50) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' One mapping line per escalão: a local escalão text paired with an external id
                ' and name. Each line is grouped under the header row whose key it stores.
                Case "D_EquivEscalaoSIGE3Escaloes"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_EquivEscalaoSIGE3Escaloes INT IDENTITY PRIMARY KEY, " &
                                    "FK_EquivEscalaoSIGE3 INT NULL, " &
                                    "EscalaoInovar VARCHAR(50) NULL, " &
                                    "IDEscalaoSIGE3 INT NULL, " &
                                    "EscalaoSIGE3 VARCHAR(50) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Course record like the CEF tables above, but with DataConclusao instead of
                ' AnoConclusao and an added FK_NivelEnsino. The level column lets one table hold
                ' records of more than one level.
                Case "D_HabilitacoesCEFTipo5e6"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                        "PK_HabilitacoesCEFTipo5e6 INT IDENTITY PRIMARY KEY, " &
                                        "FK_Aluno INT NULL, " &
                                        "FK_Curso INT NULL, " &
                                        "NomeCurso VARCHAR(255) NULL, " &
                                        "RegistoManual BIT NULL, " &
                                        "ECT FLOAT NULL, " &
                                        "PAF FLOAT NULL, " &
                                        "DataConclusao DATETIME NULL, " &
                                        "DataDiploma DATETIME NULL, " &
                                        "MediaSociocultural FLOAT NULL, " &
                                        "MediaCientifica FLOAT NULL, " &
                                        "MediaTecnologica FLOAT NULL, " &
                                        "FK_NivelEnsino INT NULL, " &
                                        "CreatedOn DATETIME NULL, " &
                                        "CreatedBy VARCHAR(50) NULL, " &
                                        "ModifiedOn DATETIME NULL, " &
                                        "ModifiedBy VARCHAR(50) NULL" &
                                        ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)


                ' Grades for years 11 and 12 plus an exam, and Ordem, an int set by the writer,
                ' separate from the identity key.
                Case "D_HabilitacoesCEFTipo5e6Notas"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                        "PK_HabilitacoesCEFTipo5e6Notas INT IDENTITY PRIMARY KEY, " &
                                        "FK_HabilitacoesCEFTipo5e6 INT NULL, " &
                                        "FK_Disciplina INT NULL, " &
                                        "NomeDisciplina VARCHAR(255) NULL, " &
                                        "Nota11Ano FLOAT NULL, " &
                                        "Nota12Ano FLOAT NULL, " &
                                        "NotaExame FLOAT NULL, " &
                                        "RegistoManual BIT NULL, " &
                                        "Ordem INT NULL, " &
                                        "CreatedOn DATETIME NULL, " &
                                        "CreatedBy VARCHAR(50) NULL, " &
                                        "ModifiedOn DATETIME NULL, " &
                                        "ModifiedBy VARCHAR(50) NULL" &
                                        ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' HoraInicio and HoraTermo are VARCHAR(5), exactly the length of an HH:MM value
                ' such as '14:30', so any longer text fails the insert.
                Case "P_CalendarioReunioesProfissional"
                    ' Several fragments end in a comma with no space, and one starts with a space.
                    ' SQL needs no whitespace around commas, so the joined text is still valid.
                    ' Fk_CalendarioMomento uses a lower-case k, which matches FK_ spellings in
                    ' queries only under a case-insensitive collation.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                        "PK_CalendarioReunioesProfissional INT IDENTITY PRIMARY KEY," &
                                        "Data datetime NULL, " &
                                        "HoraInicio varchar(5) NULL," &
                                        "HoraTermo varchar(5) NULL," &
                                        "FK_Sala int NULL," &
                                        "FK_Turma int NULL, " &
                                        "FK_ProfessorPresidente int  NULL, " &
                                        "FK_ProfessorSecretario int  NULL, " &
                                        "CreatedOn   datetime  NULL, " &
                                        "CreatedBy varchar(50) NULL, " &
                                        " ModifiedOn datetime NULL," &
                                        "ModifiedBy varchar(50) NULL," &
                                        "Encerrada bit NULL," &
                                        "Fk_CalendarioMomento  int NULL) "
                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)


                ' Agenda items keyed by Momento and a school year. Momento is FLOAT, so matching
                ' rows by exact equality depends on writers storing identical values.
                Case "P_CalendarioReunioesOrdemTrabalhoProfissional"
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_CalendarioReunioesOrdemTrabalhoProfissional INT IDENTITY PRIMARY KEY, " &
                                    "Momento FLOAT NULL, " &
                                    "AnoLectivo INT NULL, " &
                                    "OrdemTrabalho VARCHAR(255) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' FK_CalendarioReunioesProfissional points at a calendar row. Anexo is IMAGE, a
                ' binary large type, with the file's name kept beside it in NomeFicheiroAnexo.
                Case "P_CalendarioEquipaPedagogicaActas"
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                    "PK_CalendarioEquipaPedagogicaActas INT IDENTITY PRIMARY KEY, " &
                                    "FK_Sala INT NULL, " &
                                   "FK_EquipaPedagogicaActa INT NULL ," &
                                   "FK_CalendarioReunioesProfissional INT NULL ," &
                                   "Anexo IMAGE NULL, " &
                                    "NomeFicheiroAnexo VARCHAR(255) NULL, " &
                                    "CreatedOn DATETIME NULL, " &
                                    "CreatedBy VARCHAR(50) NULL, " &
                                    "ModifiedOn DATETIME NULL, " &
                                    "ModifiedBy VARCHAR(50) NULL" &
                                    ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
                ' NProcesso and DocID identify the student, and AnoAnterior and Transita hold
                ' values for the prior year. LEI and LEII are ints, RM and RMDesc are a bit and a
                ' text, and Distrito, Concelho and Freguesia are plain int codes.
                Case "I_PreRegistoAluno"
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                "PK_PreRegistoAluno INT IDENTITY PRIMARY KEY, " &
                                "NProcesso INT NULL, " &
                            "DocID VARCHAR(50) NULL, " &
                            "NOME VARCHAR(255) NULL, " &
                            "AnoAnterior INT NULL, " &
                            "Transita BIT NULL, " &
                            "LEI INT NULL, " &
                            "LEII INT NULL, " &
                            "RM BIT NULL, " &
                            "RMDesc VARCHAR(255) NULL, " &
                               "Distrito INT NULL, " &
                                   "Concelho INT NULL, " &
                               "Freguesia INT NULL, " &
                            "CreatedOn DATETIME NULL, " &
                            "CreatedBy VARCHAR(50) NULL, " &
                            "ModifiedOn DATETIME NULL, " &
                            "ModifiedBy VARCHAR(50) NULL" &
                            ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Addresses paired with a Programa. Nothing enforces uniqueness, so the same Email
                ' can appear under the same Programa more than once.
                Case "E_EmailValidacao"
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                   "PK_EmailValidacao INT IDENTITY PRIMARY KEY, " &
                                   "Email VARCHAR(255) NULL, " &
                                   "Programa VARCHAR(50) NULL, " &
                                   "CreatedOn DATETIME NULL, " &
                                   "CreatedBy VARCHAR(50) NULL, " &
                                   "ModifiedOn DATETIME NULL, " &
                                   "ModifiedBy VARCHAR(50) NULL" &
                                   ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' ID_Tarefa is text up to 500 characters, Aplicacao up to 255, and Descricao up to
                ' 8000.
                Case "D_RegistosDeManutencao"
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                   "PK_RegistosDeManutencao INT IDENTITY PRIMARY KEY, " &
                                   "ID_Tarefa VARCHAR(500) NULL, " &
                                   "Aplicacao VARCHAR(255) NULL, " &
                                   "Descricao VARCHAR(8000) NULL, " &
                                   "CreatedOn DATETIME NULL, " &
                                   "CreatedBy VARCHAR(50) NULL, " &
                                   "ModifiedOn DATETIME NULL, " &
                                   "ModifiedBy VARCHAR(50) NULL" &
                                   ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' The key column is named PK_PreRegistoAluno, the same name as in
                ' I_PreRegistoAluno. Since they are different tables, a query joining both must
                ' qualify that column by table. This table adds Fk_Aluno, a course, three option
                ' columns, a school year, RegistoManual and ID_TipoDocID.
                Case "I_PreRegistoAlunoSecundario"
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                "PK_PreRegistoAluno INT IDENTITY PRIMARY KEY, " &
                                "NProcesso INT NULL, " &
                                "Fk_Aluno INT NULL , " &
                                "DocID VARCHAR(50) NULL, " &
                                "NOME VARCHAR(255) NULL, " &
                                "AnoAnterior INT NULL, " &
                                "Transita BIT NULL, " &
                                "FK_Curso INT NULL, " &
                                "LE VARCHAR(50) NULL, " &
                                "DiscOpcao1 VARCHAR(50) NULL, " &
                                "DiscOpcao2 VARCHAR(50) NULL, " &
                                "DiscOpcao3 VARCHAR(50) NULL, " &
                                "RM BIT NULL, " &
                                "RMDesc VARCHAR(255) NULL, " &
                                "AnoLectivo INT NULL, " &
                                "RegistoManual BIT NULL, " &
                                "ID_TipoDocID INT NULL, " &
                                "CreatedOn DATETIME NULL, " &
                                "CreatedBy VARCHAR(50) NULL, " &
                                "ModifiedOn DATETIME NULL, " &
                                "ModifiedBy VARCHAR(50) NULL" &
                                ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' One line per FK_Configuracao and teaching level, holding a limit in days and a
                ' limit in minutes. Both limits allow NULL, so a line can leave either one unset.
                Case "C_LinhaConfiguracoesSumarios"
                    ' Two column definitions share one fragment, and another is split by an extra
                    ' &. The concatenation still yields one well-formed statement.
                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                  "PK_LinhaConfiguracoesSumarios INT IDENTITY PRIMARY KEY," &
                                  "FK_Configuracao INT NULL," &
                                  "FK_NivelDeEnsino INT NULL," &
                                  "NumeroMaximoDiasParaFazerSumario INT NULL," &
                                  "NumeroMaximoMinutosParaFazerSumario INT NULL, " &
                                  "CreatedOn DATETIME NULL , CreatedBy VARCHAR(50) NULL, " &
                                  "ModifiedOn DATETIME NULL, " & "ModifiedBy VARCHAR(50) NULL)"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)

                ' Endereco and Oficio take up to 4000 characters each, and Email is a bit. This is
                ' the last Case: a name matching none of the labels leaves the Select without
                ' running any SQL.
                Case "O_LogOficios"

                    TextoComando = "CREATE TABLE [dbo].[" & NomeTabela & "] (" &
                                       "PK_LogOficios INT IDENTITY PRIMARY KEY, " &
                                       "Endereco VARCHAR(4000) NULL, " &
                                       "Oficio VARCHAR(4000) NULL, " &
                                       "NumeroOficio VARCHAR(200) NULL, " &
                                       "AssuntoOficio VARCHAR(200) NULL, " &
                                       "DataEnvio DATETIME NULL, " &
                                       "Tipo VARCHAR(200) NULL, " &
                                       "Aplicacao VARCHAR(200) NULL, " &
                                       "Autor VARCHAR(200) NULL, " &
                                       "Email BIT NULL, " &
                                       "CreatedOn DATETIME NULL , " &
                                       "CreatedBy VARCHAR(50) NULL, " &
                                       "ModifiedOn DATETIME NULL, " &
                                       "ModifiedBy VARCHAR(50) NULL" &
                                       ")"

                    ' Criar tabela na Base de Dados
                    ExecuteSQL(ConnString.Ident, TextoComando)
            End Select

        End Sub

    End Class
End Namespace
