' Version 2013.409 step that repeats the calls of Pessoal_2013407.ChildRun: eight Pessoal columns,
' one PessoalHabilitacoes column, and descontos 65 and 75. Its Versao check only looks for Ver =
' "2013.409", so a Versao row for 2013.407 does not stop it. When the calls run again, the outcome
' depends on how CriaCampo and CriaNovoDesconto treat a column or desconto that already exists.
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013409
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.409"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 10, 7, 9, 5, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.409"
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
            CriaCampo("Filiacao1", "Pessoal", "VARCHAR(255) NULL", "''")
            CriaCampo("Filiacao2", "Pessoal", "VARCHAR(255) NULL", "''")
            CriaCampo("RegCrim_Descricao", "Pessoal", "VARCHAR(255) NULL", "''")
            ' The fourth arguments match Pessoal_2013407 call for call: Nothing for DATETIME
            ' columns and '' for VARCHAR columns.
            CriaCampo("RegCrim_Emissao", "Pessoal", "DATETIME NULL", Nothing)
            CriaCampo("RegCrim_Validade", "Pessoal", "DATETIME NULL", Nothing)

            ' 2025-09-29
            CriaCampo("ObservacoesDoHorario", "Pessoal", "VARCHAR(255) NULL", "''")
            CriaCampo("DataReposicDefinitiva", "Pessoal", "DATETIME NULL", Nothing)
            CriaCampo("EscalaoReposicDefinitiva", "Pessoal", "VARCHAR(10) NULL", "''")

            ' Unlike the calls above, this one targets PessoalHabilitacoes, and VARCHAR(150) caps
            ' the text length.
            CriaCampo("AtoPublicacaoDR", "PessoalHabilitacoes", "VARCHAR(150) NULL", "''")


            '***************************************************************************************************

            ActualizacoesFuncoes.CriaNovoDesconto(65, "MSE", "Montepio Servidores do Estado", 1, "P", 0)
            ActualizacoesFuncoes.CriaNovoDesconto(75, "OS", "Obra Social", 1, "P", 0)


        End Sub

    End Class
End Namespace
