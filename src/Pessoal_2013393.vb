Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports i9.Services
Imports InovarMais.Core.Extensions
Imports LorroTix.DALPESSOAL

Namespace LorroTix
''' <summary>
''' Rewrites the 2025 family-allowance and disability-bonus values through shared routines.
''' </summary>
Class Pessoal_2013393
    Inherits PessoalHelper
    Implements IUpdateBD
    ''' <summary>
    ''' Passed as the last argument to every correction call below.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.393"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 3, 31, 17, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        ' Used by ChildRun's guard query to find whether this update is already recorded in
        ' Versao.
        Return "2013.393"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run hands off to the inherited MotherRun, and ChildRun holds the corrections.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim Rst As DataTable
        Dim Qry As String

        Qry = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Rst = SQL.Q(Bd, Qry, SQL.Parameter("Version", Version))

        ' Any existing Versao row for this version skips all eight corrections below, so none of
        ' them runs twice.
        If Rst.Rows.Count > 0 Then Exit Sub

        'Corrige valor subsidio famíliar dos indices 1 ao 6.
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", 2025, 0, 3363.01, 186.87, 73.51, 73.51, _LogVersao)
        ' Each band starts 0.01 above the previous band's upper bound: index 1 ends at 3363.01 and
        ' index 2 starts at 3363.02, so an amount falls in at most one of indices 1–5.
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", 2025, 3363.02, 6726.02, 158.17, 73.51, 73.51, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", 2025, 6726.03, 11434.23, 129.23, 58.05, 53.18, _LogVersao)
        ' Index 4 has a zero third value, while indices 1–3 carry non-zero values in all three
        ' positions.
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", 2025, 11434.24, 16815.05, 86.53, 43.81, 0, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", 2025, 16815.06, 999999.99, 0, 0, 0, _LogVersao)
        ' Index 6 starts at the same 16815.06 as index 5 but has a larger upper bound, and both
        ' pass zero for all three values.
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("6", 2025, 16815.06, 99999999, 0, 0, 0, _LogVersao)
        'Corrige valor Bonificação Deficiência por escalão etário
        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2025, 0, 13, 0, 13, "Até aos 14 anos", 72.59, _LogVersao)
        ' Each call passes its age pair twice. The ranges 0–13, 14–17 and 18–23 follow one another
        ' without gaps, and each call has its own label and amount.
        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2025, 14, 17, 14, 17, "Dos 14 aos 18 anos", 105.73, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2025, 18, 23, 18, 23, "Dos 18 aos 24 anos", 141.52, _LogVersao)


    End Sub

End Class
End Namespace
