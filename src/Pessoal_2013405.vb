' Version 2013.405 step that registers desconto 130 and adds processing-type and amount columns to
' Vencimentos and VencimentosDescontos. It adds INSS and IRT flag and threshold columns to
' RubricasDescontaDescontos, then fills the flags from existing columns. It also adds category,
' rate and amount columns to FicheiroINSSValores and FicheiroINSSValoresLog. Nothing runs when
' Versao already has a row for Version().
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013405
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.405"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 8, 5, 15, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.405"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim sql = "SELECT PK_Versao " &
                      "FROM Versao " &
                      "WHERE (Ver = @Version) " &
                      "GROUP BY PK_Versao"
            Dim versao As DataTable = Q(BdItem.DefaultPessoal, sql, Parameter("Version", Version))

            ' Verifica se já existe
            If versao.Rows.Count > 0 Then Exit Sub


            '***************************************************************************************************
            ActualizacoesFuncoes.CriaNovoDesconto(130, "Contrib. sociais de PT", "Contribuições sociais de Portugal", 3, "V", 0)

            '***************************************************************************************************
            CriaCampo("TipoProcessamentoAngola", "Vencimentos", "VARCHAR(50) NULL", "''")
            CriaCampo("ValorIncidenciaDoDesconto", "VencimentosDescontos", "FLOAT NULL", "0")
            CriaCampo("ValorDescontoDaEntidade", "VencimentosDescontos", "FLOAT NULL", "0")


            ' Angola
            CriaCampo("INSS", "RubricasDescontaDescontos", "BIT NULL", "0")
            CriaCampo("INSSValorAcimaDe", "RubricasDescontaDescontos", "FLOAT NULL", "0")
            CriaCampo("IRT", "RubricasDescontaDescontos", "BIT NULL", "0")
            CriaCampo("IRTValorAcimaDe", "RubricasDescontaDescontos", "FLOAT NULL", "0")

            ' There is no WHERE clause, so every row gets SegSocial copied into INSS and IRS
            ' copied into IRT, and the target columns must come from the CriaCampo calls just
            ' above. Example: a row with SegSocial = 1 and IRS = 0 ends with INSS = 1 and IRT = 0.
            ' The ValorAcimaDe columns are not touched here.
            sql = "UPDATE RubricasDescontaDescontos SET INSS = SegSocial, IRT = IRS "
            X(BdItem.DefaultPessoal, sql, EmptyParam)


            ' FicheiroINSSValores
            CriaCampo("Categoria", "FicheiroINSSValores", "VARCHAR(250) NULL", "''")
            CriaCampo("TaxaFuncionario", "FicheiroINSSValores", "FLOAT NULL", "0")
            CriaCampo("TaxaEntidade", "FicheiroINSSValores", "FLOAT NULL", "0")
            CriaCampo("ValorDescontoFuncionario", "FicheiroINSSValores", "FLOAT NULL", "0")
            CriaCampo("ValorDescontoEntidade", "FicheiroINSSValores", "FLOAT NULL", "0")


            ' FicheiroINSSValoresLog
            CriaCampo("CategoriaInicial", "FicheiroINSSValoresLog", "VARCHAR(250) NULL", "''")
            CriaCampo("TaxaFuncionarioInicial", "FicheiroINSSValoresLog", "FLOAT NULL", "0")
            CriaCampo("TaxaEntidadeInicial", "FicheiroINSSValoresLog", "FLOAT NULL", "0")
            CriaCampo("ValorDescontoFuncInicial", "FicheiroINSSValoresLog", "FLOAT NULL", "0")
            CriaCampo("ValorDescontoEntInicial", "FicheiroINSSValoresLog", "FLOAT NULL", "0")

            CriaCampo("Categoria", "FicheiroINSSValoresLog", "VARCHAR(250) NULL", "''")
            CriaCampo("TaxaFuncionario", "FicheiroINSSValoresLog", "FLOAT NULL", "0")
            CriaCampo("TaxaEntidade", "FicheiroINSSValoresLog", "FLOAT NULL", "0")
            CriaCampo("ValorDescontoFuncionario", "FicheiroINSSValoresLog", "FLOAT NULL", "0")
            CriaCampo("ValorDescontoEntidade", "FicheiroINSSValoresLog", "FLOAT NULL", "0")

        End Sub

    End Class
End Namespace
