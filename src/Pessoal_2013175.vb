' Adds an AtivoParaVencimento bit column to PessoalProgressaoCarreira. It then rewrites six
' numbered rows of the SubsidioFamiliar table through CorrigeValorTabelaSubsidioFamiliar for every
' AnoCivil from 2020 upward that appears in TabelaDadosGeraisVencimentos. The Versao check runs
' first, and every rewrite is tagged with this update's log label.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.[Shared]
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013175 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.175"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 1, 3, 15, 10, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.175"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        CriaCampo("AtivoParaVencimento", "PessoalProgressaoCarreira", "BIT NULL", "1")

        Dim dtTabelas As DataTable
        ' Years come only from TabelaDadosGeraisVencimentos, so a year with no row there gets no
        ' SubsidioFamiliar rows. An empty result skips the loop entirely.
        strSQL = "SELECT AnoCivil FROM TabelaDadosGeraisVencimentos WHERE (AnoCivil >= 2020)"
        dtTabelas = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)

        For Each dr As DataRow In dtTabelas.Rows
            ' The year is read through the Try extension, with 0 passed as the fallback argument.
            Dim AnoCivil = dr.Try("AnoCivil", 0)
            ' The six calls pass ranges that chain together: each row's lower bound is 0.01 above
            ' the previous row's upper bound, for example 3002.30 then 3002.31. The last row ends
            ' at 99999999.
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", AnoCivil, 1.0, 3002.3, 149.85, 49.95, 37.46, _LogVersao)
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", AnoCivil, 3002.31, 6004.6, 123.69, 41.23, 30.93, _LogVersao)
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", AnoCivil, 6004.61, 9006.9, 97.31, 32.44, 28.0, _LogVersao)
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", AnoCivil, 9006.91, 15001.5, 58.39, 19.46, 0.0, _LogVersao)
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", AnoCivil, 15001.51, 25591.99, 0.0, 0.0, _LogVersao)
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("6", AnoCivil, 25592.0, 99999999, 0.0, 0.0, _LogVersao)
        Next
    End Sub

End Class
End Namespace
