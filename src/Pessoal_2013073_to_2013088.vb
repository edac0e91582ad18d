' Runs a series of versioned update steps on the Pessoal database, with one class per version
' string. Each class returns the same target through Bd, passes IUpdateBD.Run on to the base
' MotherRun, and overrides ChildRun and Version. Each ChildRun first looks for its own version
' string in the Versao table and returns at once if a row exists, so its changes apply only while
' that version is absent. After that check a step adds records through ActualizacoesFuncoes, adds
' columns with CriaCampo, creates tables with CriaTabela, or runs plain UPDATE statements. Some
' later steps build on earlier ones, such as the multi-currency tables and columns.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Criar um novo banco BP_Bancos
''' </summary>
Class Pessoal_2013073
    Inherits PessoalHelper : Implements IUpdateBD

    ''' <summary>
    ''' Every class here returns the Pessoal item, so all these steps name the same database, the
    ''' one whose provider the version queries in ChildRun also use.
    ''' </summary>
    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    ''' <summary>
    ''' CDate parses this fixed text on each read; across the classes these values rise in step with
    ''' the Version strings, so ordering by either gives the same sequence.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-08-04 18:00")
        End Get
    End Property

    ''' <summary>
    ''' IUpdateBD entry point. It passes the school key unchanged to the base MotherRun, and the
    ''' work specific to this step is in the ChildRun override below.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Version() is concatenated into the literal, so the query matches exactly the string this
        ' class returns, for example Ver = '2013.073'. GROUP BY PK_Versao folds duplicate keys
        ' together, and only whether any row comes back is used.
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        ' SQL.Q runs the query on the Pessoal provider with an empty parameter set and returns a
        ' DataTable; nothing but its row count is read.
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        ' A row means this version is already recorded, so the step ends without touching data;
        ' with no row, the insert below runs.
        If dt.Rows.Count > 0 Then Exit Sub

        ' Adds one bank record from a code and a name. Both are passed as text, so the leading
        ' zero of the code is kept.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoBP_Bancos("0269", "BANKINTER, SA - SUCURSAL EM PORTUGAL")
    End Sub

    ''' <summary>
    ''' This string must stay unique and match the class suffix, because ChildRun uses this exact
    ''' value for its already-applied check.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.073"
    End Function
End Class

''' <summary>
''' Criar novo registo Alteração de categoria
''' </summary>
Class Pessoal_2013074
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-09-02 14:30")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' Adds a CGA situation code record from a two-character code kept as text, a long
        ' description and a one-letter third value.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoCodigoSituacaoCGA("04", "Entrada/Alteração de vencimento base e/ou categoria - Regime especial de trabalho a tempo parcial (meia jornada) - Lei 84/2015", "I")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.074"
    End Function
End Class

''' <summary>
''' Alteração do IRS ao cofre por CPFAE
''' </summary>
Class Pessoal_2013075
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-09-19 17:30")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' Acts on the discount numbered 7 and passes it a new full name and abbreviation, rather
        ' than creating a record as the neighbouring steps do.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.UpdateNomeAbreviaturaDesconto(7, "Cofre de Previdência dos Funcionários e Agentes do Estado", "CPFAE")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.075"
    End Function
End Class

''' <summary>
''' Version step that adds one text column to the Config table.
''' </summary>
Class Pessoal_2013076
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-10-14 12:20")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' The quotes sit inside the .NET string, so the fourth argument reaches the SQL as an
        ' empty-string literal that matches the nullable VARCHAR type, not as an empty argument.
        CriaCampo("EmailsParaComunicacaoFaltas", "Config", "VARCHAR(255) NULL", "''")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.076"
    End Function
End Class

''' <summary>
''' Version step that creates the two IGEFE export tables from column dictionaries.
''' </summary>
Class Pessoal_2013077
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-10-24 11:40")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' Keys are column names and values are SQL types. Dictionary.Add throws ArgumentException
        ' on a repeated key, so each name can appear only once per table.
        Dim comum As New Dictionary(Of String, String)
        comum.Add("FK_Escola", "INT")
        comum.Add("Ano", "INT")
        comum.Add("Mes", "INT")
        comum.Add("CodigoEscolaAgrupamento", "VARCHAR(50)")


        Dim campos As New Dictionary(Of String, String)
        campos.Add("FK_ExportacaoIGEFE", "INT")
        campos.Add("VersaoSoftware", "VARCHAR(50)")
        ' Image columns take binary data and TEXT takes long text, so whole files and reports can
        ' be stored in a row.
        campos.Add("RelatorioErros", "Image")
        campos.Add("Ficheiro", "Image")
        campos.Add("NomeFicheiro", "VARCHAR(50)")
        campos.Add("EnderecoIP", "VARCHAR(50)")
        campos.Add("Utilizador", "VARCHAR(255)")
        campos.Add("EnviouFicheiro", "BIT")
        campos.Add("EnvioComSucesso", "BIT")
        campos.Add("RelatorioEnvioFicheiro", "TEXT")


        ' ExportacaoIGEFE is created before the log table. The log's FK_ExportacaoIGEFE is
        ' declared only as a plain INT in its list, and no constraint is stated here.
        PessoalHelper.CriaTabela("ExportacaoIGEFE", comum, "")
        PessoalHelper.CriaTabela("ExportacaoIGEFELog", campos, "")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.077"
    End Function
End Class

''' <summary>
''' Version step that sets values for two absence types, each looked up by number and name.
''' </summary>
Class Pessoal_2013078
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-10-27 17:46")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' GetPKFalta resolves the key of absence 22 from its number and name. The next call acts
        ' on the key it returns, so the lookup must come first.
        Dim pkRubrica As Integer = LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(22, "ASSISTÊNCIA A NETOS")
        ' The ten 0/1 values and the trailing 4 are positional. This step passes
        ' 0,1,0,1,0,0,0,1,0,0, and step 2013.079 passes 1,0,0,1,0,0,1,1,0,0 for the same two
        ' absences, which differ in the first, second and seventh places.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.ColocaFaltasQueDescontamNoVencimento(0, 1, 0, 1, 0, 0, 0, 1, 0, 0, 4, pkRubrica)

        ' Absence 68 goes through the same lookup-then-apply pattern with an identical value list,
        ' so this step treats both absences alike.
        Dim pkRubrica2 As Integer = LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(68, "ASSISTÊNCIA FAMILIARES")
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.ColocaFaltasQueDescontamNoVencimento(0, 1, 0, 1, 0, 0, 0, 1, 0, 0, 4, pkRubrica2)
    End Sub

    Public Overrides Function Version() As String
        Return "2013.078"
    End Function
End Class

''' <summary>
''' Version step that repeats the two absence lookups of 2013.078 with a different value list.
''' </summary>
Class Pessoal_2013079
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-11-04 23:20")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' Both steps target the same two absences, so when both run, the values from this
        ' later-numbered step are the last ones passed for each absence.
        Dim pkRubrica As Integer = LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(22, "ASSISTÊNCIA A NETOS")
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.ColocaFaltasQueDescontamNoVencimento(1, 0, 0, 1, 0, 0, 1, 1, 0, 0, 4, pkRubrica)

        Dim pkRubrica2 As Integer = LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(68, "ASSISTÊNCIA FAMILIARES")
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.ColocaFaltasQueDescontamNoVencimento(1, 0, 0, 1, 0, 0, 1, 1, 0, 0, 4, pkRubrica2)
    End Sub

    Public Overrides Function Version() As String
        Return "2013.079"
    End Function
End Class

''' <summary>
''' Version step that adds a municipal staff-number column to two tables.
''' </summary>
Class Pessoal_2013080
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-12-09 10:50")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' The two columns have different names, NumeroFuncionarioMunicipio on Pessoal and
        ' NumeroFuncMunicipio on MunicipioVencimento, but the same type and empty-string literal,
        ' so code that reads them must use each table's own spelling.
        CriaCampo("NumeroFuncionarioMunicipio", "Pessoal", "VARCHAR(50) NULL", "''")
        CriaCampo("NumeroFuncMunicipio", "MunicipioVencimento", "VARCHAR(50) NULL", "''")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.080"
    End Function
End Class

''' <summary>
''' Criar tabelas para pagamentos em multimoeda
''' </summary>
Class Pessoal_2013081
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-12-15 12:00")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub


        ' One dictionary is reused for all three tables. Clear is required between them because
        ' Add throws on a repeated key: TaxaCambio is in both the first and second lists. Without
        ' Clear, the second table would also pick up Ano, Mes and FK_Escola.
        Dim campos As New Dictionary(Of String, String)
        campos.Add("Ano", "INT")
        campos.Add("Mes", "INT")
        campos.Add("FK_Escola", "INT")
        campos.Add("TaxaCambio", "FLOAT")
        campos.Add("DataCambio", "DATETIME")
        campos.Add("MoedaSigla", "VARCHAR(50)")
        campos.Add("MoedaDescricao", "VARCHAR(100)")

        ' This table is created first; the second table's FK_VencimentoOutraMoedaConfig column
        ' points back to it by name only, because these dictionaries declare no constraint.
        PessoalHelper.CriaTabela("VencimentoOutraMoedaConfig", campos, "")

        campos.Clear()
        campos.Add("FK_VencimentoOutraMoedaConfig", "INT")
        campos.Add("FK_Vencimento", "INT")
        campos.Add("FK_Pessoal", "INT")
        ' Each value row stores its own TaxaCambio next to the euro and other-currency amounts,
        ' for example VencimentoBaseEuro, TaxaCambio and ValorFinalOutraMoeda together, so a row
        ' carries the rate it was computed with.
        campos.Add("VencimentoBaseEuro", "FLOAT")
        campos.Add("TaxaCambio", "FLOAT")
        campos.Add("ValorReferencia", "FLOAT")
        campos.Add("ValorReferenciaTipo", "VARCHAR(50)")
        campos.Add("ValorFinalEuro", "FLOAT")
        campos.Add("ValorFinalOutraMoeda", "FLOAT")

        PessoalHelper.CriaTabela("VencimentoOutraMoedaValor", campos, "")

        campos.Clear()
        campos.Add("FK_FicheiroBanco", "INT")
        campos.Add("FK_Pessoal", "INT")
        campos.Add("NomeFuncionario", "VARCHAR(255)")
        campos.Add("NumeroProcesso", "INT")
        campos.Add("RegistoManual", "BIT")
        campos.Add("NIF", "VARCHAR(50)")
        campos.Add("TipoMoeda", "VARCHAR(50)")
        campos.Add("ValorReceber", "FLOAT")
        campos.Add("IBAN", "VARCHAR(50)")
        campos.Add("BICSWIFT", "VARCHAR(50)")

        PessoalHelper.CriaTabela("FicheiroBancoMultiMoeda", campos, "")

        ' The BIT column gets the literal 0 where the text columns get ''. The two Pessoal columns
        ' below add per-person IBAN and SWIFT/BIC fields for multi-currency use.
        CriaCampo("MultiMoeda", "Config", "BIT NULL", "0")

        CriaCampo("IBAN_MultiMoeda", "Pessoal", "VARCHAR(100) NULL", "''")
        CriaCampo("SWIFT_BIC_MultiMoeda", "Pessoal", "VARCHAR(50) NULL", "''")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.081"
    End Function
End Class

Class Pessoal_2013082
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-12-27 15:40")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then
            Exit Sub
        End If
    End Sub

    Public Overrides Function Version() As String
        Return "2013.082"
    End Function
End Class

Class Pessoal_2013083
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-12-29 21:50")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' Assigning through the indexer adds or overwrites a key instead of throwing as Add does.
        ' Unlike the earlier CriaTabela calls, these type strings include NULL and a non-empty
        ' third argument is passed.
        Dim added As New Dictionary(Of String, String)
        added("FK_Vencimento") = "INT NULL"
        added("ValorFixo") = "FLOAT NULL"
        added("ValorFixoR") = "FLOAT NULL"
        PessoalHelper.CriaTabela("VencimentosAjudasCusto", added, "PK_VencimentoAjudaCusto")

        'Ajudas de Custo
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D680", True, "010204 A0A1", "Ajudas de Custo", "AJ. Cust.",
                                                                            False, False, 36, False, False, 0, 0, 0, "Atualizacao 2013.083")
        ' Each call passes a code, a True/False that follows the D or ND prefix, a classification
        ' string, a long and a short description, and then mostly fixed values. The Anos
        ' Anteriores variants pass 1 in the sixth position where the base rubrics pass False, and
        ' both members of each pair share the eighth argument, 36 here.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D690", True, "010204 A0A9", "Ajudas de Custo - Anos Anteriores", "AJ. Cust. (AA)",
                                                                            1, False, 36, False, False, 0, 0, 0, "Atualizacao 2013.083")
        ' ND codes pass False as the second argument and have their own classification strings,
        ' for example 010204 B000 against 010204 A0A1 for the matching D680 rubric.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND760", False, "010204 B000", "Ajudas de Custo", "AJ. Cust.",
                                                                            False, False, 36, False, False, 0, 0, 0, "Atualizacao 2013.083")
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND770", False, "010204 B009", "Ajudas de Custo - Anos Anteriores", "AJ. Cust. (AA)",
                                                                            1, False, 36, False, False, 0, 0, 0, "Atualizacao 2013.083")

        ' A second, separate dictionary with the same three columns feeds the exams table, so the
        ' two tables share a layout and differ only in name and third argument.
        Dim added2 As New Dictionary(Of String, String)
        added2("FK_Vencimento") = "INT NULL"
        added2("ValorFixo") = "FLOAT NULL"
        added2("ValorFixoR") = "FLOAT NULL"
        PessoalHelper.CriaTabela("VencimentosAjudasCustoExames", added2, "PK_VencimentoAjudaCustoExame")
        'Ajudas de Custo - Exames
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D700", True, "010204 A0A2", "Ajudas de Custo - Exames", "AJ. Cust. Ex.",
                                                                            False, False, 37, False, False, 0, 0, 0, "Atualizacao 2013.083")

        'Bolsa de Estudo
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D710", True, "010303 C0A0", "Bolsa de Estudo", "Bolsa",
                                                                            False, False, 12, False, False, 0, 0, 0, "Atualizacao 2013.083")
        ' The four Bolsa de Estudo rubrics pass 12 as the eighth argument, where the Ajudas de
        ' Custo rubrics above pass 36 and the exams rubric passes 37.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D720", True, "010303 C0A9", "Bolsa de Estudo - Anos Anteriores", "Bolsa (AA)",
                                                                            1, False, 12, False, False, 0, 0, 0, "Atualizacao 2013.083")
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND780", False, "010303 C0B0", "Bolsa de Estudo", "Bolsa",
                                                                            False, False, 12, False, False, 0, 0, 0, "Atualizacao 2013.083")
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND790", False, "010303 C0B9", "Bolsa de Estudo - Anos Anteriores", "Bolsa (AA)",
                                                                            1, False, 12, False, False, 0, 0, 0, "Atualizacao 2013.083")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.083"
    End Function
End Class

''' <summary>
''' Version step that changes four listed values to 557 in two tables through plain UPDATE
''' statements.
''' </summary>
Class Pessoal_2013084
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2016-12-30 12:50")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        Dim updateSql As String = ""
        ' Only active rows change: a row with RemuneracaoTransitoria 505 and Activo 1 becomes 557,
        ' while the same value with Activo 0 stays. Because 557 is not in the IN list, running it
        ' again matches no rows.
        updateSql = "UPDATE Pessoal SET RemuneracaoTransitoria = 557 WHERE (RemuneracaoTransitoria IN (485, 450, 505, 530)) AND (Activo <> 0)"
        ' ExecuteSQL runs on the Pessoal connection, the same provider the version check queries.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, updateSql)

        ' Escaloes is limited to rows with Adicional = 1; rows with any other Adicional keep their
        ' amount even when it is in the list.
        updateSql = "UPDATE Escaloes SET Vencimento = 557 WHERE (Vencimento IN (485, 450, 505, 530)) AND (Adicional = 1)"
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, updateSql)
    End Sub

    Public Overrides Function Version() As String
        Return "2013.084"
    End Function
End Class

''' <summary>
''' Nova rubrica Compensação por Caducidade de Contrato e ND
''' </summary>
Class Pessoal_2013085
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2017-01-03 16:20")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Creates the D730 and ND800 rubrics and then sets discounts on each. GetPKRubrica looks up
    ''' each key by code after the create call, so every rubric must exist before its discounts are
    ''' set, and each create must stay ahead of its lookup.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        'Rubrica Nova de Vencimento
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D730", True, "010212 A0CA", "Compensação por Caducidade do Contrato", "Cad. Contr.",
                                                                            False, False, 8, False, False, 0, 0, 0, "Atualizacao 2013.085")

        'Colocar descontos
        'Segurança Social
        'Pré pagamento do IRS
        'Caixa Geral de Aposentações
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(True, True, True, True, LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("D730"))


        'Rubrica Nova Não de Vencimento
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND800", False, "010212 A0CB", "Compensação por Caducidade do Contrato", "Cad. Contr.",
                                                                            False, False, 8, False, False, 0, 0, 0, "Atualizacao 2013.085")

        'Colocar descontos
        'Segurança Social
        'Pré pagamento do IRS
        'Caixa Geral de Aposentações
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(True, True, True, True, LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("ND800"))
    End Sub

    Public Overrides Function Version() As String
        Return "2013.085"
    End Function
End Class

''' <summary>
''' Novo tipo de Gratificação - Sub Director
''' </summary>
Class Pessoal_2013086
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2017-01-05 09:20")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' Adds one gratification and supplement type from a short code, a description and a
        ' version tag as the last argument, the same tag style the rubric calls of 2013.083 and
        ' 2013.085 use.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoTiposGratificacoesSuplementos("SD", "Sub-Diretor", "Atualizacao 2013.086")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.086"
    End Function
End Class

''' <summary>
''' Version step that adds more columns for the multi-currency support begun in 2013.081, and one
''' discount record.
''' </summary>
Class Pessoal_2013088
    Inherits PessoalHelper : Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return CDate("2017-01-18 15:08")
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim versaoSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, versaoSql, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then Exit Sub

        ' NIF_MultiMoeda goes on Pessoal next to the IBAN and SWIFT/BIC multi-currency columns
        ' that 2013.081 added there.
        CriaCampo("NIF_MultiMoeda", "Pessoal", "VARCHAR(50) NULL", "''")
        ' Recebe_MultiMoeda is created on both PessoalDiasSemanaSubRefeicao and PessoalDescontos.
        ' The name repeats, but each call names its own table, and in each table the BIT flag is
        ' paired with a FLOAT amount column, both given 0.
        CriaCampo("Recebe_MultiMoeda", "PessoalDiasSemanaSubRefeicao", "BIT NULL", "0")
        CriaCampo("Valor_MultiMoeda", "PessoalDiasSemanaSubRefeicao", "FLOAT NULL", "0")
        CriaCampo("Recebe_MultiMoeda", "PessoalDescontos", "BIT NULL", "0")
        CriaCampo("ValorDesconto_MultiMoeda", "PessoalDescontos", "FLOAT NULL", "0")
        ' The two Vencimentos tables get only a FLOAT amount column each, with no matching flag.
        CriaCampo("ValorDesc_MultiMoeda", "VencimentosDescontos", "FLOAT NULL", "0")
        CriaCampo("Valor_DiarioMultiMoeda", "VencimentosSubsidioRefeicao", "FLOAT NULL", "0")

        ' Adds discount 80 from a short name, a full name, the value 26, the code P and 0. The
        ' call starts at DALPESSOAL without the LorroTix prefix, which resolves because this code
        ' is inside the LorroTix namespace.
        DALPESSOAL.ActualizacoesFuncoes.CriaNovoDesconto(80, "INSS", "Instituto Nacional de Segurança Social de Moçambique", 26, "P", 0)
    End Sub

    Public Overrides Function Version() As String
        Return "2013.088"
    End Function
End Class
End Namespace
