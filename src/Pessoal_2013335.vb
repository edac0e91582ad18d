Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Upgrade step 2013.335 for the Pessoal database. It adds FK_QZPNovo to Pessoal, then creates and
''' fills ME_QZP2024. It also makes sure ConvencaoMedicos has an 'Estrangeiro' entry. Beyond the
''' version check, the zone fill and the medical agreement insert each test for their own earlier
''' result.
''' </summary>
Friend Class Pessoal_2013335
    Inherits PessoalHelper

    Implements IUpdateBD

    ''' <summary>
    ''' Implements IUpdateBD.Bd by returning the Pessoal database item. The queries in ChildRun and
    ''' CriaRegistosQZPNovos all open the Pessoal connection, so this property and that connection
    ''' choice must be changed together if the step is ever aimed at another database.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            ' The target does not depend on the school key passed to Run. Every instance of this
            ' class reports the same database item.
            Return [Shared].BdItem.Pessoal
        End Get
    End Property

    ''' <summary>
    ''' Implements IUpdateBD.CreatedOn with a fixed moment. A new DateTime is built on each read
    ''' with no DateTimeKind given, so its Kind is Unspecified, and every read returns an equal
    ''' value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' The arguments are year, month, day, hour, minute and second, in that order, with no
            ' milliseconds. Swapping the month and day literals would move the moment, not raise
            ' an error, as long as both stay in range.
            Return New DateTime(2024, 01, 10, 19, 00, 00)
        End Get
    End Property


    ''' <summary>
    ''' Goes into the SQL text as CreatedBy and ModifiedBy by plain concatenation. It must contain
    ''' no single quote, or every insert in the batch becomes invalid SQL.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.335"

    ''' <summary>
    ''' Overrides a member declared in PessoalHelper. In this class the value is read only by
    ''' ChildRun, which puts it into the Versao lookup. Any text returned here must be unique to
    ''' this step, because the Versao match is by equality on Ver.
    ''' </summary>
    Public Overrides Function Version() As String
        ' ChildRun skips all its work when a Versao row carries this value in Ver. Changing it
        ' changes which row counts as "already applied".
        Return "2013.335"
    End Function
    ''' <summary>
    ''' Entry point required by IUpdateBD. It does no work itself and passes the school key straight
    ''' on.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' MotherRun is inherited from PessoalHelper. Run holds nothing else, so any new work for
        ' this step belongs in ChildRun or its helpers rather than here.
        MotherRun(pkEscola)
    End Sub


    ''' <summary>
    ''' Order matters: the version check first, then the staff column, then the table, then its
    ''' rows, then the medical agreement entry.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The version string is concatenated into the query, so it must stay free of single
        ' quotes. Any row for this version means the step already ran. The whole step is then
        ' skipped, including the column, table and medical agreement parts below.
        Dim s As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        ' SQL.Q runs the text on the Pessoal connection with no parameters and returns a
        ' DataTable. GROUP BY PK_Versao collapses repeated keys, so the row count is the number of
        ' distinct keys for this version. Only zero versus non-zero matters below.
        Dim Dt As Data.DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, s, SQL.EmptyParam)
        ' Leaving here means the column, the table, the zone rows and the medical agreement entry
        ' are all left untouched on a database already marked with this version, even if one of
        ' them is absent there.
        If Dt.Rows.Count > 0 Then Exit Sub

        ' Adds the column to the staff table before the zone table exists. The type "INT NULL"
        ' declares no constraint, so this order does not depend on ME_QZP2024.
        CriaCampo("FK_QZPNovo", "Pessoal", "INT NULL", "0")

        ' Keys are column names and values are the complete type text, including nullability,
        ' handed unchanged to CriaTabela. Because it is a Dictionary, assigning a key a second
        ' time replaces its type instead of adding a second column.
        Dim camposQZPNovos = New Dictionary(Of String, String)
        ' Receives the zone number, 1 to 63, as plain integers. It is separate from PK_QZPNovo,
        ' which the table generates.
        camposQZPNovos("CodQZPNovo") = "INT NULL"
        ' Receives values such as 'QZP.01', six characters each, well inside 50.
        camposQZPNovos("QZPNovo") = "VARCHAR(50) NULL"
        ' Holds the comma-separated municipality list. See the length note on zone 9 for how close
        ' the data comes to this limit.
        camposQZPNovos("DesignacaoNova") = "VARCHAR(255) NULL"
        ' Receives values from 'QZP 1' to 'QZP 10', at most six characters.
        camposQZPNovos("QZPExtinto") = "VARCHAR(50) NULL"
        ' The inserts in CriaRegistosQZPNovos write CreatedOn, CreatedBy, ModifiedOn and
        ' ModifiedBy, which are not in this dictionary. They also give no value for PK_QZPNovo.
        ' The table made here must therefore carry those four columns and generate its own key, or
        ' the fill fails.
        PessoalHelper.CriaTabela("ME_QZP2024", camposQZPNovos, "PK_QZPNovo")

        ' Must come after CriaTabela, because it counts and inserts into ME_QZP2024.
        CriaRegistosQZPNovos()

        ' The match is by name only. An existing 'Estrangeiro' row is left as it is, whatever its
        ' Tipo. Running the step again adds no second one.
        s = "SELECT PK_Convencao FROM ConvencaoMedicos WHERE (Convencao = 'Estrangeiro') GROUP BY PK_Convencao"
        ' Reuses s and Dt from the version check. The match is on the exact literal, so whether a
        ' row spelled with different letter case counts as present depends on the database
        ' collation, not on this code.
        Dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, s, SQL.EmptyParam)
        ' A zero count is the only case that writes. Any number of existing 'Estrangeiro' rows,
        ' one or several, skips the insert.
        If Dt.Rows.Count = 0 Then
            ' Inserted only when the lookup above returned no row.
            s = "INSERT INTO ConvencaoMedicos (Tipo, Convencao) VALUES (999999, 'Estrangeiro') "
            ' SQL.X executes without returning rows. Only Tipo and Convencao are named, so
            ' PK_Convencao and every other column of ConvencaoMedicos must be generated or have
            ' defaults, or this insert fails after the zone table has already been created and
            ' filled.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, s, SQL.EmptyParam)
        End If

    End Sub


    ''' <summary>
    ''' Fills ME_QZP2024 with 63 zones, QZP.01 to QZP.63, in one batch. The guard skips only when
    ''' more than two rows exist. A table already holding one or two rows still gets all 63 added
    ''' beside them.
    ''' </summary>
    Private Sub CriaRegistosQZPNovos()

        ' The alias Registos is the name read back from the row below. The alias and that lookup
        ' must be renamed together, or the column lookup fails at run time.
        Dim s As String = "SELECT COUNT(*) AS Registos FROM ME_QZP2024 "
        ' Runs on the same connection as the rest of the step. It depends on ChildRun having
        ' called CriaTabela first, since counting a table that does not exist raises an error
        ' instead of returning zero.
        Dim Dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, s, SQL.EmptyParam)
        ' COUNT(*) always returns one row. The row check only keeps the cast from running on an
        ' empty result.
        If Dt.Rows.Count > 0 AndAlso CInt(Dt.Rows(0)("Registos")) > 2 Then
            ' Worked cases: after one full fill the count is 63, which is greater than 2, so a
            ' second call stops here. With exactly 2 rows, 2 > 2 is false, the batch runs and the
            ' table ends with 65 rows.
            Exit Sub
        End If

        ' The statements are appended with no separator between them. SQL Server accepts
        ' consecutive INSERT statements in one batch, so all 63 reach the server in a single call.
        Dim sqlInsert As New Text.StringBuilder
        ' In each row, CodQZPNovo is the zone number and QZPNovo is 'QZP.' plus that number in two
        ' digits. DesignacaoNova lists municipalities, each with a four-digit code in parentheses.
        ' QZPExtinto names the earlier zone that group belongs to. Codes 1 to 11 map to QZP 1, 12
        ' to 19 to QZP 2, 20 to 25 to QZP 3, 26 to 30 to QZP 4, 31 to 36 to QZP 5, 37 to 44 to QZP
        ' 6, 45 and 46 to QZP 7, 47 to 53 to QZP 8, 54 to 58 to QZP 9, and 59 to 63 to QZP 10.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (1, 'QZP.01', 'Melgaço (1603), Monção (1604), Valença (1608)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        ' Every statement repeats the full column list, and only the first four values change from
        ' row to row. GETDATE() is evaluated by the server for each statement, so CreatedOn and
        ' ModifiedOn can differ slightly between rows of the same batch.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (2, 'QZP.02', 'Caminha (1602), Viana do Castelo (1609), Vila Nova de Cerveira (1610)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (3, 'QZP.03', 'Arcos de Valdevez (1601), Paredes de Coura (1605), Ponte da Barca (1606), Ponte de Lima (1607)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (4, 'QZP.04', 'Amares (0301), Terras de Bouro (0310), Vila Verde (0313)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (5, 'QZP.05', 'Barcelos (0302), Esposende (0306)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (6, 'QZP.06', 'Braga (0303), Póvoa de Lanhoso (0309), Vieira do Minho (0311)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (7, 'QZP.07', 'Guimarães (0308), Vila Nova de Famalicão (0312), Vizela (0314)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (8, 'QZP.08', 'Cabeceiras de Basto (0304), Celorico de Basto (0305), Fafe (0307)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        ' DesignacaoNova is VARCHAR(255). This is the longest list in the set at about 200
        ' characters. Any list added or extended here must stay within 255.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (9, 'QZP.09', 'Gondomar (1304), Maia (1306), Matosinhos (1308),  Paredes (1310), Porto (1312), Póvoa de Varzim (1313), Santo Tirso (1314), Trofa (1318), Valongo (1315), Vila do Conde (1316),Vila Nova de Gaia (1317)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        ' CodQZPNovo and the digits in QZPNovo are typed by hand in each row. Nothing derives one
        ' from the other, so inserting a zone in the middle means renumbering both values in every
        ' later row.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (10, 'QZP.10', 'Felgueiras (1303),Lousada (1305), Paços de Ferreira (1309),', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (11, 'QZP.11', 'Amarante (1301), Baião (1302), Marco de Canaveses (1307), Penafiel (1311)', 'QZP 1', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' The blank lines in this method separate the groups that share one QZPExtinto value. This
        ' group has eight rows, each carrying the same 'QZP 2' literal.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (12, 'QZP.12', 'Boticas (1702), Chaves (1703), Montalegre (1706)', 'QZP 2', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (13, 'QZP.13', 'Alijó (1701), Mirandela (0407), Murça (1707), Valpaços (1712)', 'QZP 2', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (14, 'QZP.14', 'Bragança (0402), Macedo de Cavaleiros (0405),Vinhais (0412)', 'QZP 2', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (15, 'QZP.15', 'Mondim de Basto (1705), Ribeira de Pena (1709), Sabrosa (1710), Vila Pouca de Aguiar (1713), Vila Real (1714)', 'QZP 2', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (16, 'QZP.16', 'Alfândega da Fé (0401), Carrazeda de Ansiães (0403), Freixo de Espada à Cinta (0404), Torre de Moncorvo (0409), Vila Flor (0410), Vila Nova de Foz Côa (0914)', 'QZP 2', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (17, 'QZP.17', 'Miranda do Douro (0406),  Mogadouro (0408), Vimioso (0411)', 'QZP 2', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (18, 'QZP.18', 'Cinfães (1804),  Lamego (1805), Mesão Frio (1704), Peso da Régua (1708), Resende (1813), Santa Marta de Penaguião (1711), Tarouca (1820)', 'QZP 2', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (19, 'QZP.19', 'Armamar (1801), Moimenta da Beira (1807), Penedono (1812),  São João da Pesqueira (1815), Sernancelhe (1818), Tabuaço (1819)', 'QZP 2', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' Six rows share 'QZP 3'. The literals carry no N prefix and the columns are VARCHAR, so
        ' accented letters such as é or ã are stored only as far as the database collation's code
        ' page holds them.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (20, 'QZP.20', 'Arouca (0104), Castelo de Paiva (0106), Espinho (0107), Oliveira de Azeméis (0113), Santa Maria da Feira (0109), São João da Madeira (0116), Vale de Cambra (0119)', 'QZP 3', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (21, 'QZP.21', 'Castro Daire (1803), Oliveira de Frades (1810), São Pedro do Sul (1816), Vouzela (1824)', 'QZP 3', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (22, 'QZP.22', 'Mangualde (1806), Penalva do Castelo (1811), Sátão (1817), Vila Nova de Paiva (1822), Viseu (1823)', 'QZP 3', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (23, 'QZP.23', 'Albergaria-a-Velha (0102), Aveiro (0105), Estarreja (0108), Murtosa (0112), Ovar (0115), Sever do Vouga (0117)', 'QZP 3', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (24, 'QZP.24', 'Águeda (0101), Anadia (0103), Ílhavo (0110),  Mealhada (0111), Oliveira do Bairro (0114), Vagos (0118)', 'QZP 3', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (25, 'QZP.25', 'Carregal do Sal (1802), Mortágua (1808), Nelas (1809), Santa Comba Dão (1814), Tondela (1821)', 'QZP 3', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' Five rows share 'QZP 4'. A single zone may list municipalities whose codes start with
        ' different leading digits. Row 30, for example, mixes codes beginning 10 and 06, so the
        ' codes are not grouped by their prefix.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (26, 'QZP.26', 'Cantanhede (0602), Figueira da Foz (0605), Mira (0608), Montemor-o-Velho (0610)', 'QZP 4', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (27, 'QZP.27', 'Coimbra (0603), Condeixa-a-Nova (0604), Lousã (0607), Miranda do Corvo (0609), Penacova (0613), Soure (0615), Vila Nova de Poiares (0617)', 'QZP 4', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (28, 'QZP.28', 'Arganil (0601), Góis (0606), Oliveira do Hospital (0611), Pampilhosa da Serra (0612), Tábua (0616)', 'QZP 4', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (29, 'QZP.29', 'Batalha (1004), Leiria (1009), Marinha Grande (1010), Pombal (1015), Porto de Mós (1016)', 'QZP 4', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (30, 'QZP.30', 'Alvaiázere (1002), Ansião (1003), Castanheira de Pêra (1007), Figueiró dos Vinhos (1008), Pedrógão Grande (1013),  Penela (0614)', 'QZP 4', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' Six rows share 'QZP 5'. The grouping text is written out in each row rather than
        ' computed, so moving a zone between groups means changing only its QZPExtinto literal.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (31, 'QZP.31', 'Figueira de Castelo Rodrigo (0904), Meda (0909), Pinhel (0910), Trancoso (0913)', 'QZP 5', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (32, 'QZP.32', 'Aguiar da Beira (0901), Celorico da Beira (0903), Fornos de Algodres (0905), Gouveia (0906), Seia (0912)', 'QZP 5', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (33, 'QZP.33', 'Almeida (0902), Guarda (0907), Sabugal (0911)', 'QZP 5', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (34, 'QZP.34', 'Belmonte (0501), Covilhã (0503), Fundão (0504), Manteigas (0908), Penamacor (0507)', 'QZP 5', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (35, 'QZP.35', 'Oleiros (0506), Proença-a-Nova (0508), Sertã (0509), Vila de Rei (0510)', 'QZP 5', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (36, 'QZP.36', 'Castelo Branco (0502), Idanha-a-Nova (0505), Vila Velha de Ródão (0511)', 'QZP 5', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' This is the largest later group, with eight rows sharing 'QZP 6'. The count and the
        ' order of these rows do not matter to the guard, which only compares the total with 2.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (37, 'QZP.37', 'Alcanena (1402), Entroncamento (1410), Ferreira do Zêzere (1411), Ourém (1421), Tomar (1418), Torres Novas (1419), Vila Nova da Barquinha (1420)', 'QZP 6', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (38, 'QZP.38', 'Abrantes (1401), Constância (1408), Mação (1413), Sardoal (1417)', 'QZP 6', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (39, 'QZP.39', 'Alcobaça (1001), Caldas da Rainha (1006), Nazaré (1011)', 'QZP 6', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (40, 'QZP.40', 'Alenquer (1101), Azambuja (1103), Cartaxo (1406), Rio Maior (1414), Santarém (1416)', 'QZP 6', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (41, 'QZP.41', 'Bombarral (1005), Cadaval (1104), Lourinhã (1108), Óbidos (1012), Peniche (1014)', 'QZP 6', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (42, 'QZP.42', 'Arruda dos Vinhos (1102), Mafra (1109), Sobral de Monte Agraço (1112), Torres Vedras (1113)', 'QZP 6', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (43, 'QZP.43', 'Almeirim (1403), Alpiarça (1404), Chamusca (1407), Golegã (1412)', 'QZP 6', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (44, 'QZP.44', 'Benavente (1405), Coruche (1409), Salvaterra de Magos (1415)', 'QZP 6', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' Only two rows share 'QZP 7', but both have long lists. Each list must stay within the
        ' 255-character limit of DesignacaoNova.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (45, 'QZP.45', 'Amadora (1115), Brivoza (1105), Lisboa (1106), Loures (1107), Odivelas (1116), Oeiras (1110), Sintra (1111), Vila Franca de Xira (1114)', 'QZP 7', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (46, 'QZP.46', 'Alcochete (1502), Almada (1503), Barreiro (1504), Sybenia (1506), Montijo (1507), Palmela (1508), Seixal (1510), Sesimbra (1511), Setúbal (1512)', 'QZP 7', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' Seven rows share 'QZP 8'. Together with the earlier groups this brings the running total
        ' to 53 rows by the end of the group.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (47, 'QZP.47', 'Castelo de Vide (1205), Crato (1206), Gavião (1209), Marvão (1210), Nisa (1212), Portalegre (1214)', 'QZP 8', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (48, 'QZP.48', 'Alter do Chão (1201), Avis (1203), Fronteira (1208), Mora (0707), Ponte de Sor (1213)', 'QZP 8', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (49, 'QZP.49', 'Arronches (1202),  Campo Maior (1204), Elvas (1207), Monforte (1211)', 'QZP 8', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (50, 'QZP.50', 'Borba (0703), Estremoz (0704), Sousel (1215), Vila Viçosa (0714)', 'QZP 8', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (51, 'QZP.51', 'Alcácer do Sal (1501), Montemor-o-Novo (0706), Vendas Novas (0712),', 'QZP 8', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (52, 'QZP.52', 'Arraiolos (0702), Évora (0705), Portel (0709), Viana do Alentejo (0713)', 'QZP 8', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (53, 'QZP.53', 'Alandroal (0701), Mourão (0708), Redondo (0710), Reguengos de Monsaraz (0711)', 'QZP 8', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' Five rows share 'QZP 9'. Any single quote inside a municipality name would end the
        ' literal early, so names must be written without one, or with it doubled.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (54, 'QZP.54', 'Grândola (1505), Santiago do Cacém (1509),  Sines (1513)', 'QZP 9', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (55, 'QZP.55', 'Alvito (0203), Beja (0205), Cuba (0207), Ferreira do Alentejo (0208), Vidigueira (0214)', 'QZP 9', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (56, 'QZP.56', 'Barrancos (0204), Moura (0210), Serpa (0213)', 'QZP 9', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (57, 'QZP.57', 'Aljustrel (0201), Odemira (0211), Ourique (0212)', 'QZP 9', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (58, 'QZP.58', 'Almodôvar (0202), Castro Verde (0206), Mértola (0209)', 'QZP 9', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' The last group, five rows sharing 'QZP 10', runs to code 63. QZPNovo uses two digits,
        ' which is enough up to 'QZP.99'. A hundredth zone would need a three-digit value and a
        ' check that QZPNovo still fits its 50 characters.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (59, 'QZP.59', 'Aljezur (0803), Lagos (0807), Vila do Bispo (0815)', 'QZP 10', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (60, 'QZP.60', 'Lagoa (0806), Monchique (0809), Portimão (0811), Silves (0813)', 'QZP 10', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (61, 'QZP.61', 'Albufeira (0801), Loulé (0808)', 'QZP 10', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (62, 'QZP.62', 'Faro (0805), Olhão (0810), São Brás de Alportel (0812)', 'QZP 10', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")
        ' This is the final Append, so the built text now holds 63 INSERT statements and nothing
        ' else. Nothing is sent to the server until the StringBuilder is converted to a string and
        ' executed below.
        sqlInsert.Append("INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) VALUES (63, 'QZP.63', 'Alcoutim (0802), Castro Marim (0804),Tavira (0814), Vila Real de Santo António (0816)', 'QZP 10', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "')")

        ' The batch has no parameters, so an empty list is passed. All values are in the SQL text
        ' itself.
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlInsert.ToString, 6000, New List(Of SqlClient.SqlParameter))


    End Sub

End Class
End Namespace
