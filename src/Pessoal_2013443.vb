' Rewrites the family allowance bracket table and the disability bonus table for one year through
' ActualizacoesFuncoes helpers. Every call is tagged with the _LogVersao text. Run delegates to
' MotherRun, and ChildRun skips everything when Versao already holds this Version.
Imports i9.Services
Imports i9.Services.UpdateDB
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013443
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Passed as the last argument of every helper call in ChildRun.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.443"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 2, 6, 15, 35, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.443"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim strSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim result = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, strSql, InovarMais.Core.SQL.Parameter(Of String)("Version", Version))
        If result.Rows.Count > 0 Then Exit Sub

        ' Brackets 1 to 5 chain without gaps: each lower bound is the previous upper bound plus
        ' 0.01. For example, bracket 1 ends at 3564.82 and bracket 2 starts at 3564.83. The three
        ' trailing amounts fall as income rises and are all zero from bracket 5 on.
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", 2026, 0, 3564.82, 190.98, 75.13, 75.13, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", 2026, 3564.83, 7129.64, 161.65, 75.13, 75.13, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", 2026, 7129.65, 12120.36, 132.07, 59.33, 54.35, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", 2026, 12120.37, 17824.1, 88.43, 44.77, 0, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", 2026, 17824.11, 999999.99, 0, 0, 0, _LogVersao)
        ' Bracket 6 starts at the same lower bound as bracket 5 but reaches a higher ceiling; both
        ' carry zero amounts.
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("6", 2026, 17824.11, 99999999.0, 0, 0, 0, _LogVersao)

        'BONIFICACAO DEFICIENTES

        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2026, 0, 13, 0, 13, "Até aos 14 anos", 74.19, _LogVersao)
        ' Ages are whole numbers, so a range ending at 17 covers everyone under 18, as the label
        ' says. The four ranges run 0–13, 14–17, 18–23 and 24–150 without gaps, and each pair of
        ' bounds is passed twice.
        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2026, 14, 17, 14, 17, "Dos 14 aos 18 anos", 108.06, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2026, 18, 23, 18, 23, "Dos 18 aos 24 anos", 144.63, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2026, 24, 150, 24, 150, "Mais do que 24 anos", 128.24, _LogVersao)

    End Sub

End Class
End Namespace
