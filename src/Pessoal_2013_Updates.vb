Imports LorroTix.UpdateBaseDados
Imports LorroTix.DALPESSOAL
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
#Region "2013"
#Region "2013.123 - 2018"
    ''' <summary>
    ''' Art. 134.º|Diário da República
    ''' </summary>
    Class Pessoal_2013128
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.128"
        ''' <summary>
        ''' Bd names the database this update belongs to. Every class in this file returns
        ''' BdItem.Pessoal here, which matches the Pessoal connection that each ChildRun passes to
        ''' SQL.Q for its version check.
        ''' </summary>
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ''' <summary>
        ''' CreatedOn builds a new Date from constants on every call, so it always returns the same
        ''' value. The classes in this file are not placed in CreatedOn or Version order, so a
        ''' class's position in the file says nothing about which update comes first.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 05, 08, 17, 52, 00)
            End Get
        End Property

        ''' <summary>
        ''' Run hands over to MotherRun from PessoalHelper. The steps specific to this update live
        ''' in ChildRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        ''' <summary>
        ''' ChildRun receives pkEscola from its caller, but no ChildRun body in this file reads it.
        ''' Every update here acts on the whole Pessoal database and not on one school's rows.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' A row in Versao with this version number means the update was already applied, so
            ' ChildRun stops before touching any data. Every update below opens with the same
            ' check.
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            ' The version text is written into the statement itself, so SQL.EmptyParam is passed
            ' as the parameter set. GROUP BY PK_Versao collapses repeated keys, but the code only
            ' checks whether any row comes back.
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            ' For example, if Versao already holds '2013.128', Count is 1 and the method ends
            ' here. If nothing matches, Count is 0 and all five rubric calls below run, in order.
            If dt.Rows.Count > 0 Then Exit Sub
            ' All five pay items, looked up by code, receive the same argument set (1, 1, 1, 0). A
            ' code added here needs its own call.
            ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 0, ActualizacoesFuncoes.GetPKRubrica("ND380"))
            ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 0, ActualizacoesFuncoes.GetPKRubrica("ND390"))
            ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 0, ActualizacoesFuncoes.GetPKRubrica("D270"))
            ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 0, ActualizacoesFuncoes.GetPKRubrica("D280"))
            ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 0, ActualizacoesFuncoes.GetPKRubrica("D450"))
        End Sub
        ''' <summary>
        ''' Version is the only key checked against Versao, so it must stay unique across updates.
        ''' Changing it would make the update run again on databases that already have it.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.128"
        End Function
    End Class
    ''' <summary>
    ''' Art. 134.º|Diário da República
    ''' </summary>
    Class Pessoal_2013127
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' This label is passed to each coefficient correction below.
        ''' </summary>
        Private _LogVersao As String = "Atualização 2013.127"
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 04, 20, 12, 11, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        ''' <summary>
        ''' ChildRun runs in two stages. It first checks Versao for this version, then rewrites the
        ''' overtime coefficients once for each qualifying year found in the salary tables.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            ' Only calendar years from 2018 onward that appear in the salary tables are corrected.
            ' Earlier years keep their stored coefficients.
            strSql = "SELECT AnoCivil FROM TabelaDadosGeraisVencimentos GROUP BY AnoCivil HAVING (AnoCivil >= 2018) "
            ' dt is reused for the list of years because the version result is no longer needed
            ' once the check above has passed.
            dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            ' If no stored year is 2018 or later, dt has no rows and ChildRun ends without
            ' correcting anything.
            For Each Row As DataRow In dt.Rows
                ' Grouping by AnoCivil makes each year arrive once. For example, with rows for
                ' 2017, 2018 and 2019, the loop runs twice and makes eight correction calls: four
                ' columns times two years.
                Dim Ano As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(Row, "AnoCivil", 0)
                ' Every selected year gets 1.25 in the 1Diurno columns and 1.375 in the 2Diurno
                ' columns, the same for the D and ND prefixes. Applied to a base of 10.00 these
                ' give 12.50 and 13.75.
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(Ano, "Coef_D_1Diurno", 1.25, _LogVersao)
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(Ano, "Coef_D_2Diurno", 1.375, _LogVersao)
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(Ano, "Coef_ND_1Diurno", 1.25, _LogVersao)
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(Ano, "Coef_ND_2Diurno", 1.375, _LogVersao)
            Next

        End Sub
        ''' <summary>
        ''' Keep this equal to the number in _LogVersao, which labels the corrections.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.127"
        End Function
    End Class
    ''' <summary>
    ''' Pessoal_2013116 is an update whose ChildRun, after the version check, changes the Data and
    ''' Hora columns of the Versao table to datetime.
    ''' </summary>
    Class Pessoal_2013116
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 12, 07, 11, 10, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' This is the same version check that every ChildRun in this file opens with, built on
            ' the value returned by this class's Version.
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            ' These change column types on Versao itself, the table the check above reads. The
            ' check uses only Ver and PK_Versao, so changing Data and Hora does not affect it.
            AlterarTamanhoCampoNaTabela("Versao", "Data", "datetime")
            AlterarTamanhoCampoNaTabela("Versao", "Hora", "datetime")
        End Sub
        Public Overrides Function Version() As String
            Return "2013.116"
        End Function
    End Class
#End Region
#Region "2013.001-010"
    ''' <summary>
    ''' Pessoal_2013001 adds one nullable text column, WebServerSige3, to the Config table once its
    ''' version check passes.
    ''' </summary>
    Class Pessoal_2013001
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 09, 03, 17, 17, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            ' CriaCampo takes the new column's name first, the table second, then the SQL type and
            ' a last value. Here that last value is Nothing, where other calls in this file pass 0
            ' or the quoted text "''".
            CriaCampo("WebServerSige3", "Config", "VARCHAR(255) NULL", Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2013.001"
        End Function
    End Class
    ''' <summary>
    ''' Pessoal_2013002 runs a single data routine from ActualizacoesFuncoes, with no schema change
    ''' of its own.
    ''' </summary>
    Class Pessoal_2013002
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 10, 01, 14, 10, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            ' The call takes no arguments, so everything this update changes is decided inside
            ' ActualizacoesFuncoes.
            ActualizacoesFuncoes.Coloca40HorasNaoDocentes2013()
        End Sub

        Public Overrides Function Version() As String
            Return "2013.002"
        End Function
    End Class
    ''' <summary>
    ''' Pessoal_2013003 adds a bit column to Exames and then fills data through
    ''' ActualizacoesFuncoes. The existing comment in ChildRun explains why that order is kept.
    ''' </summary>
    Class Pessoal_2013003
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 10, 04, 16, 0, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            ' The column is created first so that it already exists when
            ' ColocaRegistoExames_OutrosAbonos runs. Keep this order.
            CriaCampo("Exames", "VencimentosOutrosAbonos", "BIT NULL", 0)
            ActualizacoesFuncoes.ColocaRegistoExames_OutrosAbonos()
        End Sub

        Public Overrides Function Version() As String
            Return "2013.003"
        End Function
    End Class
    ''' <summary>
    ''' Pessoal_2013004 copies the IRS table, adds retroactive-adjustment columns to two discount
    ''' tables, and creates one detail table for each of them.
    ''' </summary>
    Class Pessoal_2013004
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 10, 22, 11, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            ' CopiaTabelaIRS runs against the schema as it was before the columns below are added.
            ActualizacoesFuncoes.CopiaTabelaIRS()
            ' The pensions column goes on both tables, while the holiday and Christmas columns go
            ' only on the supplement table. This matches the two detail tables created below.
            CriaCampo("AcertoRetroativos", "VencimentosDescontosIRS", "FLOAT NULL", 0)
            ' Each new column is FLOAT NULL with 0 as its last argument. A column added here must
            ' appear on the same table that its matching detail table below describes.
            CriaCampo("AcertoRetroativosPensoes", "VencimentosDescontosIRS", "FLOAT NULL", 0)
            CriaCampo("AcertoRetroativos", "VencimentosDescontosIRSSupl", "FLOAT NULL", 0)
            CriaCampo("AcertoRetroativosFerias", "VencimentosDescontosIRSSupl", "FLOAT NULL", 0)
            CriaCampo("AcertoRetroativosNatal", "VencimentosDescontosIRSSupl", "FLOAT NULL", 0)
            CriaCampo("AcertoRetroativosPensoes", "VencimentosDescontosIRSSupl", "FLOAT NULL", 0)
            ' Keys are column names and values are SQL types. The primary key name is passed to
            ' CriaTabela separately and is not in the dictionary.
            Dim d As New Dictionary(Of String, String)
            d("Fk_Vencimento") = "INT"
            d("Ano") = "INT"
            d("Mes") = "INT"
            d("FF") = "INT"
            d("ValorIRSInicial") = "FLOAT"
            d("ValorIRSFinal") = "FLOAT"
            d("ValorIRSPensoesInicial") = "FLOAT"
            d("ValorIRSPensoesFinal") = "FLOAT"
            ' The first detail table has eight columns besides its key: four INT identifiers and
            ' two Inicial/Final FLOAT pairs, one for the plain value and one for pensions.
            PessoalHelper.CriaTabela("VencimentosDescontosIRSRetroDetalhes", d, "PK_VencimentosDescontosIRSRetroDetalhes")
            ' A fresh dictionary keeps the second table's column list separate from the first's.
            d = New Dictionary(Of String, String)
            ' The first four entries repeat the first table's. After them, the pairs grow from two
            ' to four: plain, Ferias, Natal and Pensoes. That gives twelve columns besides the
            ' key.
            d("Fk_Vencimento") = "INT"
            d("Ano") = "INT"
            d("Mes") = "INT"
            d("FF") = "INT"
            d("ValorIRSInicial") = "FLOAT"
            d("ValorIRSFinal") = "FLOAT"
            d("ValorIRSFeriasInicial") = "FLOAT"
            d("ValorIRSFeriasFinal") = "FLOAT"
            d("ValorIRSNatalInicial") = "FLOAT"
            d("ValorIRSNatalFinal") = "FLOAT"
            d("ValorIRSPensoesInicial") = "FLOAT"
            d("ValorIRSPensoesFinal") = "FLOAT"
            ' Both CriaTabela calls form the key name from PK_ followed by the table name, the
            ' same rule used by the later updates in this file.
            PessoalHelper.CriaTabela("VencimentosDescontosIRSSuplRetroDetalhes", d, "PK_VencimentosDescontosIRSSuplRetroDetalhes")
        End Sub
        Public Overrides Function Version() As String
            Return "2013.004"
        End Function
    End Class
    ''' <summary>
    ''' Pessoal_2013005 adds the FLOAT column ValorFeriasJaPagas to VencimentosSubFeriasNatal, with
    ''' 0 as the value passed to CriaCampo.
    ''' </summary>
    Class Pessoal_2013005
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 10, 24, 12, 30, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            CriaCampo("ValorFeriasJaPagas", "VencimentosSubFeriasNatal", "FLOAT NULL", 0)
            Dim Dt2013 As New Date(2013, 10, 30)
        End Sub

        Public Overrides Function Version() As String
            Return "2013.005"
        End Function
    End Class
    ''' <summary>
    ''' Pessoal_2013006 creates the PessoalDuplicacaoFicha table and adds no other schema or data
    ''' changes.
    ''' </summary>
    Class Pessoal_2013006
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 11, 21, 21, 30, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            ' Two integer columns pair an origin staff record with the record copied from it.
            Dim d As New Dictionary(Of String, String)
            d("Fk_PessoalOrigem") = "INT"
            d("FK_PessoalCopiado") = "INT"
            ' The key is passed separately as PK_PessoalDuplicacaoFicha, so the dictionary lists
            ' only the two link columns.
            PessoalHelper.CriaTabela("PessoalDuplicacaoFicha", d, "PK_PessoalDuplicacaoFicha")
        End Sub

        Public Overrides Function Version() As String
            Return "2013.006"
        End Function
    End Class
    ''' <summary>
    ''' Pessoal_2013007 creates FolhaVencimentosContabilidade, a table keyed by year, month and
    ''' FonteFinanciamento, with columns linking to a rubric, a supplier and a folio.
    ''' </summary>
    Class Pessoal_2013007
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 11, 25, 15, 10, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            ' All six columns are INT and none holds an amount. Three of them carry Fk/FK
            ' prefixes, so each row stores references and period fields only.
            Dim d As New Dictionary(Of String, String)
            d("Ano") = "INT"
            d("Mes") = "INT"
            d("FonteFinanciamento") = "INT"
            d("Fk_Rubrica") = "INT"
            d("FK_Fornecedor") = "INT"
            d("FK_Folio") = "INT"
            PessoalHelper.CriaTabela("FolhaVencimentosContabilidade", d, "PK_FolhaVencimentosContabilidade")
        End Sub
        Public Overrides Function Version() As String
            Return "2013.007"
        End Function
    End Class
    ''' <summary>
    ''' Pessoal_2013008 adds PrefixoProcessoExpSige to Config as a VARCHAR(50) column that accepts
    ''' null.
    ''' </summary>
    Class Pessoal_2013008
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 12, 11, 18, 50, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub
            ' The value after the column type is given as SQL text, so an empty string needs its
            ' own quotes.
            CriaCampo("PrefixoProcessoExpSige", "Config", "VARCHAR(50) NULL", "''")
        End Sub

        Public Overrides Function Version() As String
            Return "2013.008"
        End Function
    End Class
    ''' <summary>
    ''' Pessoal_2013009 keeps the same Bd, CreatedOn, Run and Version members as the other updates
    ''' in this region.
    ''' </summary>
    Class Pessoal_2013009
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 12, 23, 23, 30, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then
            End If
        End Sub

        Public Overrides Function Version() As String
            ' Versions are matched against Versao as text, so the zero-padded '2013.009' and a
            ' form such as '2013.9' would count as different keys. Keep the year, a dot and three
            ' digits, as every update here does.
            Return "2013.009"
        End Function
    End Class
#End Region

#End Region
End Namespace
