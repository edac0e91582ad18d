' Version 2013.407 step that adds eight columns to Pessoal and one to PessoalHabilitacoes, then
' registers descontos 65 and 75. All of it is skipped once Versao has a row for Version().
' Pessoal_2013409 repeats the same calls.
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013407
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.407"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' Returns a fixed timestamp for IUpdateBD.CreatedOn, the same value on every call.
                Return New Date(2025, 9, 29, 9, 20, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.407"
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
            ' DATETIME columns pass Nothing as the fourth argument, where VARCHAR columns pass ''.
            ' How Nothing is turned into a default, or into none, is left to CriaCampo.
            CriaCampo("RegCrim_Emissao", "Pessoal", "DATETIME NULL", Nothing)
            CriaCampo("RegCrim_Validade", "Pessoal", "DATETIME NULL", Nothing)

            ' 2025-09-29
            CriaCampo("ObservacoesDoHorario", "Pessoal", "VARCHAR(255) NULL", "''")
            CriaCampo("DataReposicDefinitiva", "Pessoal", "DATETIME NULL", Nothing)
            ' VARCHAR(10) is the narrowest text column in this step, so values longer than ten
            ' characters will not fit.
            CriaCampo("EscalaoReposicDefinitiva", "Pessoal", "VARCHAR(10) NULL", "''")

            CriaCampo("AtoPublicacaoDR", "PessoalHabilitacoes", "VARCHAR(150) NULL", "''")


            '***************************************************************************************************

            ActualizacoesFuncoes.CriaNovoDesconto(65, "MSE", "Montepio Servidores do Estado", 1, "P", 0)
            ActualizacoesFuncoes.CriaNovoDesconto(75, "OS", "Obra Social", 1, "P", 0)

        End Sub

    End Class
End Namespace
