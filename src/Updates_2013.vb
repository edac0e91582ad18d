' Defines a series of numbered update steps for the Pessoal database, each a class that inherits
' PessoalHelper and implements IUpdateBD. Every class reports its target database, a fixed
' creation timestamp and a version string, and its Run only forwards the school key to the base
' class's MotherRun. The actual step sits in the ChildRun override. Every ChildRun except
' Pessoal_2013129's first looks up its own version in the Versao table and returns early if it is
' found. The steps then create tables or columns, or rewrite values in reference tables, through
' the base helpers. The classes share no state: each builds its own SQL strings, its own Campos
' dictionary and its own log label.
Imports LorroTix.DALPESSOAL.ActualizacoesFuncoes
Imports InovarMais.Core.Extensions.Data


Namespace LorroTix

    '---------------------------------------------------------------------
    'Já Se Encontra Preparado Para o Orçamento de Estado de 2018.
    '---------------------------------------------------------------------
    Friend Class Pessoal_2013125
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Every class in this file returns the same Pessoal item here, so all of these steps are
        ''' aimed at one database through IUpdateBD.Bd.
        ''' </summary>
        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        ''' <summary>
        ''' A fixed timestamp exposed through IUpdateBD.CreatedOn. Going down the file, each class
        ''' returns a later value than the one before it, in step with the rising version numbers.
        ''' </summary>
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 4, 3, 12, 11, 0)
            End Get
        End Property

        ''' <summary>
        ''' Run passes pkEscola unchanged to MotherRun in the base class. Nothing in this class
        ''' calls ChildRun directly.
        ''' </summary>
        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Version guard first, then a rewrite of the family allowance brackets for every stored
        ''' year from the query's cutoff onward.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            ' The SELECT looks for a Versao row whose Ver equals this class's Version() string,
            ' and its result is assigned to dtb.
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            ' Any matching row means this version is already recorded, so the whole step is
            ' skipped. Without this check, a repeated call would rewrite the brackets again.
            If dtb.Rows.Count > 0 Then Exit Sub

            ' This label is passed to every correction call below. Its suffix matches the string
            ' returned by Version().
            Dim LogVersao As String = "Atualização 2013.125"


            'Prepara Tabela "TabelaSubsidioFamiliar"
            '-----------------------------------------------------------------------------------------
            strSQL = "SELECT AnoCivil FROM TabelaSubsidioFamiliar GROUP BY AnoCivil HAVING (AnoCivil >= 2018) "
            ' GROUP BY returns each AnoCivil once, so each year's brackets are corrected only
            ' once. If no year passes the HAVING filter, the loop body never runs and nothing is
            ' changed.
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            For Each dr As DataRow In dtb.Rows
                ' Try is given 0 as its fallback, so a missing or null AnoCivil reaches the
                ' correction calls as year 0.
                Dim AnoCivil = dr.Try("AnoCivil", 0)

                ' The brackets are contiguous in steps of 0.01: bracket 1 ends at 3002.3 and
                ' bracket 2 starts at 3002.31. The upper bounds are 1, 2, 3 and 5 times 3002.3
                ' (6004.6, 9006.9 and 15011.5), and the last bracket is capped at 999999.99. Any
                ' new bound must keep the 0.01 step, or the brackets would overlap or leave a gap.
                CorrigeValorTabelaSubsidioFamiliar("1", AnoCivil, 0.0, 3002.3, LogVersao)
                CorrigeValorTabelaSubsidioFamiliar("2", AnoCivil, 3002.31, 6004.6, LogVersao)
                CorrigeValorTabelaSubsidioFamiliar("3", AnoCivil, 6004.61, 9006.9, LogVersao)
                CorrigeValorTabelaSubsidioFamiliar("4", AnoCivil, 9006.91, 15011.5, LogVersao)
                CorrigeValorTabelaSubsidioFamiliar("5", AnoCivil, 15011.51, 999999.99, LogVersao)
            Next
        End Sub

        ''' <summary>
        ''' This string is placed inside the guard's SQL and compared with Versao.Ver. Changing it
        ''' would make the guard look for a different row.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.125"
        End Function

    End Class


    '---------------------------------------------------------------------
    'Já Se Encontra Preparado Para o Orçamento de Estado de 2018.
    '---------------------------------------------------------------------
    Friend Class Pessoal_2013126
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 4, 4, 14, 11, 0)
            End Get
        End Property

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Same shape as Pessoal_2013125: a version guard, then brackets 1 to 5 rewritten for each
        ''' stored year from the cutoff onward, with different bounds.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            ' Skips the whole step when Versao already holds this version's string.
            If dtb.Rows.Count > 0 Then Exit Sub

            Dim LogVersao As String = "Atualização 2013.126"


            'Prepara Tabela "TabelaSubsidioFamiliar"
            '-----------------------------------------------------------------------------------------
            strSQL = "SELECT AnoCivil FROM TabelaSubsidioFamiliar GROUP BY AnoCivil HAVING (AnoCivil >= 2018) "
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            For Each dr As DataRow In dtb.Rows
                ' With the 0 fallback, a row with no year still produces correction calls, for
                ' year 0.
                Dim AnoCivil = dr.Try("AnoCivil", 0)


                ' Here the bounds are built on 2949.24: 5898.48 is 2 times it, 8847.72 is 3 times
                ' it and 14746.2 is 5 times it, and each lower bound is the previous upper bound
                ' plus 0.01. These calls write the same keys "1" to "5" for the same years as
                ' Pessoal_2013125, so whichever of the two runs later leaves its bounds in the
                ' table.
                CorrigeValorTabelaSubsidioFamiliar("1", AnoCivil, 0.0, 2949.24, LogVersao)
                CorrigeValorTabelaSubsidioFamiliar("2", AnoCivil, 2949.25, 5898.48, LogVersao)
                CorrigeValorTabelaSubsidioFamiliar("3", AnoCivil, 5898.49, 8847.72, LogVersao)
                CorrigeValorTabelaSubsidioFamiliar("4", AnoCivil, 8847.73, 14746.2, LogVersao)
                CorrigeValorTabelaSubsidioFamiliar("5", AnoCivil, 14746.21, 999999.99, LogVersao)
            Next
        End Sub

        Public Overrides Function Version() As String
            Return "2013.126"
        End Function

    End Class


    ''' <summary>
    ''' The only class in the file whose ChildRun has no Versao guard, so its steps run again every
    ''' time its ChildRun is called.
    ''' </summary>
    Friend Class Pessoal_2013129
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.129"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 5, 11, 15, 20, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.129"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Looks up one absence type and applies a set of salary-deduction flags to it, then hands
        ''' this update object to AnonimizadorBDs.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim PkFalta As Integer

            'Coloca As Faltas a Descontar no Vencimento
            '---------------------------------------------------------------------------------------------------
            'PKFALTA     Tipo de Falta   Descrição              AFECTA    Não Remu  Descontam Ausentes   Não é Ferias 
            '60          Justificadas    Suspensões            Aus Injust    0        0      1    
            PkFalta = GetPKFalta(60, "PROCESSO DISCIPLINAR - SUSPENSÃO PREVENTIVA")
            ' The flags are positional integer arguments, so their order must follow the helper's
            ' signature exactly. PkFalta, taken from GetPKFalta for code 60 and the given
            ' description, comes last and selects the absence type the flags apply to.
            ColocaFaltasQueDescontamNoVencimento(1, 0, 0, 0, 0, 1, 1, 0, 0, 0, 0, PkFalta)

            ' Called after the flags are written, passing this update instance itself.
            AnonimizadorBDs.UpdateScript(Me)
        End Sub

    End Class


    ''' <summary>
    ''' Creates three tables: a header table, a values table pointing back to the header, and a log
    ''' table that keeps the original and changed values together.
    ''' </summary>
    Friend Class Pessoal_2013130
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.130"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 6, 4, 10, 15, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.130"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            ' Returning here keeps the CriaTabela calls from running again once this version is
            ' recorded.
            If dtb.Rows.Count > 0 Then Exit Sub

            ' Keys are column names and values are SQL column definitions. Assigning an existing
            ' key through the indexer replaces its definition rather than adding a second column.
            Dim Campos As New Dictionary(Of String, String)

            'Tabela de Ficheiro do INSS
            '---------------------------------------------------------------------------------------------------
            Campos.Clear()
            Campos("FK_Escola") = "INT NULL"
            Campos("Ano") = "INT NULL"
            Campos("Mes") = "INT NULL"

            Campos("NumeroEntidadeINSS") = "VARCHAR(100) NULL"

            ' The third argument gives the key column's name. That column is not listed in Campos.
            CriaTabela("FicheiroINSS", Campos, "PK_FicheiroINSS")


            'Tabela de Valores do Ficheiro do INSS
            '---------------------------------------------------------------------------------------------------
            Campos.Clear()
            ' The links to the header, salary and staff records are plain INT NULL columns. Campos
            ' itself expresses no constraint between the tables.
            Campos("FK_FicheiroINSS") = "INT NULL"
            Campos("FK_Vencimento") = "INT NULL"
            Campos("FK_Pessoal") = "INT NULL"

            Campos("NomeBeneficiario") = "VARCHAR(255) NULL"
            Campos("NumeroProcesso") = "INT NULL"
            Campos("NumeroINSS") = "VARCHAR(255) NULL"
            Campos("NumeroDias") = "FLOAT NULL"
            Campos("ValorRemuneracao") = "FLOAT NULL"
            Campos("ValorComisaoBonus") = "FLOAT NULL"
            Campos("ValorSubFerias") = "FLOAT NULL"
            Campos("TipoEvento") = "INT NULL"
            Campos("DataEvento") = "DateTime NULL"
            Campos("Observacoes") = "VARCHAR(4000) NULL"
            ' RegistoManual is a BIT column on each values row, defined here as nullable like
            ' every other column in Campos.
            Campos("RegistoManual") = "BIT NULL"

            CriaTabela("FicheiroINSSValores", Campos, "PK_FicheiroINSSValor")


            'LOG de Valores do Ficheiro do INSS
            '---------------------------------------------------------------------------------------------------
            Campos.Clear()
            Campos("TipoLog") = "VARCHAR(255) NULL"
            Campos("FK_Escola") = "INT NULL"
            Campos("Ano") = "INT NULL"
            Campos("Mes") = "INT NULL"
            Campos("FK_FicheiroINSS") = "INT NULL"
            Campos("FK_FicheiroINSSValores") = "INT NULL"
            Campos("FK_Vencimento") = "INT NULL"
            Campos("FK_Pessoal") = "INT NULL"

            'Valores Iniciais
            Campos("NomeBeneficiario") = "VARCHAR(255) NULL"
            Campos("NumeroProcesso") = "INT NULL"
            Campos("NumeroINSS") = "VARCHAR(255) NULL"
            ' The columns with the Inicial suffix sit beside the unsuffixed ones of the same
            ' names, so one log row holds both the starting and the changed value of each field of
            ' FicheiroINSSValores.
            Campos("NumeroDiasInicial") = "FLOAT NULL"
            Campos("ValorRemuneracaoInicial") = "FLOAT NULL"
            Campos("ValorComisaoBonusInicial") = "FLOAT NULL"
            Campos("ValorSubFeriasInicial") = "FLOAT NULL"
            Campos("TipoEventoInicial") = "INT NULL"
            Campos("DataEventoInicial") = "DateTime NULL"
            Campos("ObservacoesInicial") = "VARCHAR(4000) NULL"

            'Valores Alterados 
            Campos("NumeroDias") = "FLOAT NULL"
            Campos("ValorRemuneracao") = "FLOAT NULL"
            Campos("ValorComisaoBonus") = "FLOAT NULL"
            Campos("ValorSubFerias") = "FLOAT NULL"
            Campos("TipoEvento") = "INT NULL"
            Campos("DataEvento") = "DateTime NULL"
            Campos("Observacoes") = "VARCHAR(4000) NULL"

            ' Campos now holds the identity columns, both sets of values and the log fields, all
            ' nullable, built up in the order added above.
            CriaTabela("FicheiroINSSValoresLog", Campos, "PK_FicheiroINSSValorLog")
        End Sub

    End Class


    ''' <summary>
    ''' Same pattern as Pessoal_2013130 for a second kind of file: a header table, a values table
    ''' and a log table with paired Inicial and changed columns.
    ''' </summary>
    Friend Class Pessoal_2013131
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.131"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 6, 5, 10, 15, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.131"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            ' Once this version is in Versao, the three CriaTabela calls are not repeated.
            If dtb.Rows.Count > 0 Then Exit Sub

            Dim Campos As New Dictionary(Of String, String)


            'Tabela de Ficheiro de Autoliquidação de Descontos
            '---------------------------------------------------------------------------------------------------
            Campos.Clear()
            Campos("FK_Escola") = "INT NULL"
            Campos("Ano") = "INT NULL"
            Campos("Mes") = "INT NULL"

            Campos("TipoDesconto") = "VARCHAR(50) NULL"
            Campos("CodigoServico") = "VARCHAR(50) NULL"
            Campos("NIPC") = "VARCHAR(50) NULL"
            Campos("Nome") = "VARCHAR(255) NULL"
            Campos("ReferenciaDUC") = "VARCHAR(50) NULL"
            Campos("RetencaoOE") = "VARCHAR(50) NULL"
            Campos("NumeroFicheiro") = "INT NULL"

            ' PK_FicheiroADM, named here, is the column that FK_FicheiroADM in the values table is
            ' named after.
            CriaTabela("FicheiroADM", Campos, "PK_FicheiroADM")


            'Tabela de Valores do Ficheiro de Autoliquidação de Descontos
            '---------------------------------------------------------------------------------------------------
            Campos.Clear()
            Campos("FK_FicheiroADM") = "INT NULL"
            Campos("FK_Vencimento") = "INT NULL"
            Campos("FK_Pessoal") = "INT NULL"

            Campos("NomeBeneficiario") = "VARCHAR(255) NULL"
            Campos("NumeroProcesso") = "INT NULL"

            Campos("NIF") = "VARCHAR(50) NULL"
            Campos("NUB") = "VARCHAR(50) NULL"
            Campos("NCGA") = "VARCHAR(50) NULL"
            Campos("NISS") = "VARCHAR(50) NULL"

            Campos("AnoMesReceita") = "VARCHAR(50) NULL"
            Campos("TipoMovimento") = "INT NULL"
            Campos("AnoMesReporte") = "VARCHAR(50) NULL"
            Campos("TipoTransferencia") = "INT NULL"
            Campos("NIPCTransferencia") = "VARCHAR(50) NULL"
            Campos("DataTransferencia") = "DATETIME NULL"

            ' Amounts are split into three numbered columns plus an unsuffixed Remuneracao column.
            ' The Desconto columns below follow the same pattern.
            Campos("Remuneracao111Valor") = "FLOAT NULL"
            Campos("Remuneracao123Valor") = "FLOAT NULL"
            Campos("Remuneracao242Valor") = "FLOAT NULL"
            Campos("Remuneracao") = "FLOAT NULL"

            Campos("Desconto111Valor") = "FLOAT NULL"
            Campos("Desconto123Valor") = "FLOAT NULL"
            Campos("Desconto242Valor") = "FLOAT NULL"
            Campos("Desconto") = "FLOAT NULL"

            Campos("TaxaFuncionario") = "FLOAT NULL"
            ' RegistoManual appears here as in FicheiroINSSValores, and it is not included in the
            ' log table below.
            Campos("RegistoManual") = "BIT NULL"

            CriaTabela("FicheiroADMValores", Campos, "PK_FicheiroADMValor")


            'LOG de Valores do Ficheiro de Autoliquidação de Descontos
            '---------------------------------------------------------------------------------------------------
            Campos.Clear()
            Campos("TipoLog") = "VARCHAR(255) NULL"
            Campos("FK_Escola") = "INT NULL"
            Campos("Ano") = "INT NULL"
            Campos("Mes") = "INT NULL"
            Campos("FK_FicheiroADM") = "INT NULL"
            Campos("FK_FicheiroADMValores") = "INT NULL"
            Campos("FK_Vencimento") = "INT NULL"
            Campos("FK_Pessoal") = "INT NULL"

            'Valores Iniciais
            Campos("NomeBeneficiario") = "VARCHAR(255) NULL"
            ' The identity columns NumeroProcesso, NIF, NUB, NCGA and NISS appear only once in the
            ' log, not as Inicial and changed pairs.
            Campos("NumeroProcesso") = "INT NULL"
            Campos("NIF") = "VARCHAR(50) NULL"
            Campos("NUB") = "VARCHAR(50) NULL"
            Campos("NCGA") = "VARCHAR(50) NULL"
            Campos("NISS") = "VARCHAR(50) NULL"

            Campos("AnoMesReceitaInicial") = "VARCHAR(50) NULL"
            Campos("TipoMovimentoInicial") = "INT NULL"
            Campos("AnoMesReporteInicial") = "VARCHAR(50) NULL"
            Campos("TipoTransferenciaInicial") = "INT NULL"
            Campos("NIPCTransferenciaInicial") = "VARCHAR(50) NULL"
            ' DataTransferenciaInicial here, and DataTransferencia further down, are VARCHAR(50)
            ' in the log. The same field is DATETIME NULL in FicheiroADMValores.
            Campos("DataTransferenciaInicial") = "VARCHAR(50) NULL"

            Campos("Remuneracao111ValorInicial") = "FLOAT NULL"
            Campos("Remuneracao123ValorInicial") = "FLOAT NULL"
            Campos("Remuneracao242ValorInicial") = "FLOAT NULL"
            Campos("RemuneracaoInicial") = "FLOAT NULL"

            Campos("Desconto111ValorInicial") = "FLOAT NULL"
            Campos("Desconto123ValorInicial") = "FLOAT NULL"
            Campos("Desconto242ValorInicial") = "FLOAT NULL"
            Campos("DescontoInicial") = "FLOAT NULL"

            Campos("TaxaFuncionarioInicial") = "FLOAT NULL"


            'Valores Alterados 
            Campos("AnoMesReceita") = "VARCHAR(50) NULL"
            Campos("TipoMovimento") = "INT NULL"
            Campos("AnoMesReporte") = "VARCHAR(50) NULL"
            Campos("TipoTransferencia") = "INT NULL"
            Campos("NIPCTransferencia") = "VARCHAR(50) NULL"
            Campos("DataTransferencia") = "VARCHAR(50) NULL"

            Campos("Remuneracao111Valor") = "FLOAT NULL"
            Campos("Remuneracao123Valor") = "FLOAT NULL"
            Campos("Remuneracao242Valor") = "FLOAT NULL"
            Campos("Remuneracao") = "FLOAT NULL"

            Campos("Desconto111Valor") = "FLOAT NULL"
            Campos("Desconto123Valor") = "FLOAT NULL"
            Campos("Desconto242Valor") = "FLOAT NULL"
            Campos("Desconto") = "FLOAT NULL"

            Campos("TaxaFuncionario") = "FLOAT NULL"

            ' The log table's key column is PK_FicheiroADMValorLog, and it holds a separate
            ' FK_FicheiroADMValores column.
            CriaTabela("FicheiroADMValoresLog", Campos, "PK_FicheiroADMValorLog")
        End Sub

    End Class


    '---------------------------------------------------------------------
    'Já Se Encontra Preparado Para o Orçamento de Estado de 2018.
    '---------------------------------------------------------------------
    Friend Class Pessoal_2013132
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.132"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 6, 6, 11, 10, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.132"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Unlike the earlier bracket updates, this step writes one fixed year, sets three amounts
        ''' per bracket and also rewrites the disability bonus table.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            ' The version guard must stay ahead of both tables' rewrites so that the corrections
            ' are not applied twice.
            If dtb.Rows.Count > 0 Then Exit Sub

            ' A single fixed year with no loop over stored years. Other years in the table are
            ' left untouched.
            Dim Ano = 2018

            'Prepara Tabela "TabelaSubsidioFamiliar"
            '-----------------------------------------------------------------------------------------
            CorrigeValorTabelaSubsidioFamiliar("1", Ano, 1.0, 3002.3, 148.32, 91.99, 37.08, _LogVersao)
            ' This overload takes three amounts after the bounds. The bounds match
            ' Pessoal_2013125's except that bracket 1 starts at 1.0 instead of 0.0. Bracket 4 has
            ' 0.0 as its third amount, and bracket 5 has all three amounts at 0.0.
            CorrigeValorTabelaSubsidioFamiliar("2", Ano, 3002.31, 6004.6, 122.43, 75.93, 30.61, _LogVersao)
            CorrigeValorTabelaSubsidioFamiliar("3", Ano, 6004.61, 9006.9, 96.32, 61.53, 27.71, _LogVersao)
            CorrigeValorTabelaSubsidioFamiliar("4", Ano, 9006.91, 15011.5, 28.61, 28.61, 0.0, _LogVersao)
            CorrigeValorTabelaSubsidioFamiliar("5", Ano, 15011.51, 999999.99, 0.0, 0.0, 0.0, _LogVersao)


            'Prepara Tabela "TabelaTabelaBonificacoesDeficiencia"
            '-----------------------------------------------------------------------------------------
            CorrigeValorTabelaTabelaBonificacoesDeficiencia(Ano, 0, 13, 0, 13, "Até aos 14 anos", 62.37, _LogVersao)
            ' Each age range is passed twice as a pair, followed by a label and an amount. The
            ' ranges 0 to 13, 14 to 17 and 18 to 23 follow on from one another with no gap between
            ' them.
            CorrigeValorTabelaTabelaBonificacoesDeficiencia(Ano, 14, 17, 14, 17, "Dos 14 aos 18 anos", 90.84, _LogVersao)
            CorrigeValorTabelaTabelaBonificacoesDeficiencia(Ano, 18, 23, 18, 23, "Dos 18 aos 24 anos", 121.6, _LogVersao)
        End Sub

    End Class


    Friend Class Pessoal_2013133
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.133"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 6, 25, 10, 50, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.133"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Rewrites brackets 1 to 4 for the same fixed year as Pessoal_2013132, with the same
        ''' bounds.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            If dtb.Rows.Count > 0 Then Exit Sub


            'Prepara Tabela "TabelaSubsidioFamiliar"
            '-----------------------------------------------------------------------------------------
            Dim Ano = 2018

            ' Compared with Pessoal_2013132, only the second amount of brackets 1 to 3 changes
            ' (for example 91.99 to 110.77). Bracket 4's first two amounts change from 28.61 to
            ' 38.31. Bracket 5 is not passed, so its row keeps whatever values are already stored.
            CorrigeValorTabelaSubsidioFamiliar("1", Ano, 1.0, 3002.3, 148.32, 110.77, 37.08, _LogVersao)
            CorrigeValorTabelaSubsidioFamiliar("2", Ano, 3002.31, 6004.6, 122.43, 91.43, 30.61, _LogVersao)
            CorrigeValorTabelaSubsidioFamiliar("3", Ano, 6004.61, 9006.9, 96.32, 73.12, 27.71, _LogVersao)
            CorrigeValorTabelaSubsidioFamiliar("4", Ano, 9006.91, 15011.5, 38.31, 38.31, 0.0, _LogVersao)
        End Sub

    End Class


    Friend Class Pessoal_2013134
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.134"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 6, 28, 17, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.134"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Adds three currency columns to Config, then fills them for the first Config row that has
        ''' MultiMoeda set, if both of its name columns are empty.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            If dtb.Rows.Count > 0 Then Exit Sub

            'Cria o Campo Multimoeda
            CriaCampo("SiglaMultimoeda", "Config", "VARCHAR(50) NULL", "''")
            ' The arguments are column, table, SQL type and a default given as the literal "''".
            ' The columns must be created before the SELECT below, which names SiglaMultimoeda and
            ' DescricaoMultimoeda.
            CriaCampo("DescricaoMultimoeda", "Config", "VARCHAR(255) NULL", "''")
            CriaCampo("DescricaoMultimoedaPlural", "Config", "VARCHAR(255) NULL", "''")


            'Coloca a Sigla e Descrição Multimoeda na Config
            strSQL = "SELECT DISTINCT PK_Config, MultiMoeda, SiglaMultimoeda, DescricaoMultimoeda "
            strSQL += "FROM Config "
            ' ISNULL turns a null MultiMoeda into 0, so rows with a null MultiMoeda are excluded
            ' just like rows with zero.
            strSQL += "WHERE (ISNULL(MultiMoeda, 0) <> 0) "

            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            ' DISTINCT can still return several rows, but only Rows(0) is examined and updated.
            ' With no row, nothing is written.
            If dtb.Rows.Count > 0 Then
                Dim PkConfig As Integer

                PkConfig = dtb.Rows(0).Try("PK_Config", 0)

                ' Try falls back to "", so null and empty text are treated alike. Both the sigla
                ' and the description must be empty; if either holds text, the row is left as it
                ' is. The plural column is not checked, yet it is written by the UPDATE.
                If dtb.Rows(0).Try("SiglaMultimoeda", "") = "" AndAlso dtb.Rows(0).Try("DescricaoMultimoeda", "") = "" Then
                    strSQL = "UPDATE Config SET SiglaMultimoeda = 'MT', DescricaoMultimoeda = 'Metical', DescricaoMultimoedaPlural = 'Meticais' WHERE (PK_Config = " & PkConfig & ") "
                    ' The UPDATE is limited by the PK_Config read from the first row, so only that
                    ' Config row receives the three values.
                    InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
                End If
            End If

        End Sub

    End Class


    Friend Class Pessoal_2013135
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.135"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 7, 24, 16, 50, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.135"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' After the version guard, the only step is adding the DocenteAEC BIT column to
        ''' PessoalTempoServico, with "0" as its default.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            If dtb.Rows.Count > 0 Then Exit Sub


            'Cria o Campo se Docente AEC na Ficha de Tempo de Serviço
            '---------------------------------------------------------------------------------------------------
            CriaCampo("DocenteAEC", "PessoalTempoServico", "BIT NULL", "0")

        End Sub

    End Class


    '---------------------------------------------------------------------
    'Já Se Encontra Preparado Para o Orçamento de Estado de 2018.
    '---------------------------------------------------------------------
    Friend Class Pessoal_2013136
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.136"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 8, 1, 10, 20, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.136"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Sets one overtime coefficient column to 1.5 in each stored year of the general salary
        ''' data table from the query's cutoff onward.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            If dtb.Rows.Count > 0 Then Exit Sub


            'Prepara Tabela "TabelaDadosGeraisVencimentos"
            '-----------------------------------------------------------------------------------------
            strSQL = "SELECT AnoCivil FROM TabelaDadosGeraisVencimentos GROUP BY AnoCivil HAVING (AnoCivil >= 2018) "
            ' GROUP BY yields each qualifying AnoCivil once. An empty result leaves every year
            ' unchanged.
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            For Each dr As DataRow In dtb.Rows
                Dim AnoCivil = dr.Try("AnoCivil", 0)

                ' The year, the column name Coef_D_2Diurno, the value 1.5 and the log label are
                ' all passed to the helper. Years below the cutoff are never passed.
                RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(AnoCivil, "Coef_D_2Diurno", 1.5, _LogVersao)
            Next

        End Sub

    End Class


    Friend Class Pessoal_2013137
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.137"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 8, 28, 9, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.137"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' After the guard, creates teaching group "360", passing the code as a string together
        ''' with its description.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            If dtb.Rows.Count > 0 Then Exit Sub


            'Cria o Grupo de docencia 360
            CriaNovoGrupoDocencia("360", "Língua Gestual Portuguesa")
        End Sub

    End Class


    Friend Class Pessoal_2013138
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.138"

        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property
        Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 9, 24, 10, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.138"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' After the guard, adds TrataNumDiasSSHorIncompletos to Config as a nullable BIT. Its
        ''' default is passed as the integer 1, whereas the other CriaCampo calls in this file pass
        ''' strings.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            Dim strSQL As String
            Dim dtb As DataTable

            'Passa o Orçamento de Estado 2018 - Para os Subsídios de Família - Senão Vai Dar Erro
            strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            dtb = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL)
            If dtb.Rows.Count > 0 Then Exit Sub


            'Cria o Campo Para Trata o Número de Dias de Social no Mês de Funcionamento Quando Existe Horário Incompleto
            CriaCampo("TrataNumDiasSSHorIncompletos", "Config", "BIT NULL", 1)
        End Sub

    End Class

End Namespace
