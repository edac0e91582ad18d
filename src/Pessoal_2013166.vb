' Loads the year's family-allowance and disability-bonus tables into the Pessoal database through
' DALPESSOAL.ActualizacoesFuncoes. Five calls cover consecutive income bands for the family
' allowance, and three cover age bands for the disability bonus. Each call is stamped with this
' step's log label. ChildRun returns without changes once Versao lists Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013166 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.166"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 8, 28, 17, 15, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.166"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        If ds.Rows.Count > 0 Then Return

        ' Atualiza tabelas para 2019 
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", 2019, 1, 2949.24, 149.85, 49.95, 37.46, Me._LogVersao)
        ' The bands are contiguous: each lower bound is the previous upper bound plus 0.01. For
        ' example, band 1 ends at 2949.24 and band 2 starts at 2949.25. Band 5 runs up to
        ' 999999.99 with all three amounts 0.
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", 2019, 2949.25, 5898.48, 123.69, 41.23, 30.93, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", 2019, 5898.49, 8847.72, 97.31, 32.44, 28, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", 2019, 8847.73, 14746.2, 58.39, 19.46, 0, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", 2019, 14746.21, 999999.99, 0, 0, 0, Me._LogVersao)

        ' Each age range is passed twice as the same pair: 0-13, 14-17 and 18-23. Every whole age
        ' from 0 through 23 therefore falls in exactly one band, paying 63.01, 91.78 or 122.85.
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2019, 0, 13, 0, 13, "Até aos 14 anos", 63.01, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2019, 14, 17, 14, 17, "Dos 14 aos 18 anos", 91.78, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2019, 18, 23, 18, 23, "Dos 18 aos 24 anos", 122.85, Me._LogVersao)

    End Sub

End Class
End Namespace
