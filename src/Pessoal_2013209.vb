' Applies two corrections for the year 2021 on the Pessoal database. First, when
' TabelaDadosGeraisVencimentos has a 2021 row, it rewrites the income limits of family allowance
' brackets 1 to 5 through CorrigeValorTabelaSubsidioFamiliar. Second, when TabFeriados already has
' any 2021 row, it deletes the non-municipal 2021 holidays and recreates the national list through
' CriaFeriado. Both parts sit behind the Versao check and pass _LogVersao to the helpers.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Friend Class Pessoal_2013209
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.209"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 12, 29, 14, 10, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2013.209"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText As String

        sqlText = "SELECT PK_Versao FROM Versao " &
              "WHERE (Ver = '" & Version() & "') " &
              "GROUP BY PK_Versao"

        Dim dt As DataTable
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        ' A Versao row for this version skips both corrections.
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        '' TabelaSubsidioFamiliar 2021 - atualizar os limites inferior e superior dos escalões 1 a 5
        ' só para o ano de 2021
        sqlText = "SELECT AnoCivil FROM TabelaDadosGeraisVencimentos " &
              "WHERE (AnoCivil = 2021) " &
              "GROUP BY AnoCivil"

        ' Only 2021 is selected. The GROUP BY returns the year once, so it is corrected a
        ' single time.
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        ' With no 2021 row in TabelaDadosGeraisVencimentos the loop body never runs and the
        ' brackets keep their values.
        For Each rdr As DataRow In dt.Rows
            Dim Ano As Integer
            Ano = DataRows.Try(rdr, "AnoCivil", 0)

            ' Each bracket's lower limit is the previous upper limit plus 0.01, and the upper
            ' limits are multiples of 3050.32: 6100.64 is twice it, 9150.96 three times and
            ' 15251.6 five times. So 3050.32 falls in bracket 1 and 3050.33 in bracket 2.
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", Ano, "LimiteInferior", 0.0, _LogVersao)
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", Ano, "LimiteSuperior", 3050.32, _LogVersao)

            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", Ano, "LimiteInferior", 3050.33, _LogVersao)
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", Ano, "LimiteSuperior", 6100.64, _LogVersao)

            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", Ano, "LimiteInferior", 6100.65, _LogVersao)
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", Ano, "LimiteSuperior", 9150.96, _LogVersao)

            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", Ano, "LimiteInferior", 9150.97, _LogVersao)
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", Ano, "LimiteSuperior", 15251.6, _LogVersao)

            ' Bracket 5 gets only a lower limit; its upper limit is left as stored.
            ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", Ano, "LimiteInferior", 15251.61, _LogVersao)

        Next


        '' tabela de feriados em 2021. Vamos adicionar os feriados que estão em falta
        '' todos os dos erros reportados


        sqlText = "SELECT PK_TabFeriado FROM TabFeriados " &
              "WHERE (AnoCivil = 2021) " &
              "GROUP BY PK_TabFeriado"

        ' Holidays are rebuilt only when some 2021 row already exists; a database with no 2021
        ' holidays gets none added here.
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then

            ' tenho rgistos com feriados para temos de apagar e colocar os novos
            ' apago tudo, menos os municipais

            sqlText = "DELETE FROM TabFeriados " &
                    "WHERE (AnoCivil = 2021) AND (ISNULL(FeriadoMunicipal,0) = 0)"

            ' The delete must come before the inserts so the national holidays are not doubled.
            ' Rows with FeriadoMunicipal set to a nonzero value survive, while a NULL counts as 0
            ' and is removed.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

            ' primeiro crio os fixos
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 1, 1).Date, "Ano Novo", 1, 1, 1, 0, 1, _LogVersao)
            ' Movable feasts are given as fixed 2021 dates, so this list only fits that year; all
            ' fourteen calls pass the same flag values.
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 2, 16).Date, "Carnaval", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 4, 2).Date, "Sexta-Feira Santa", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 4, 4).Date, "Páscoa", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 4, 25).Date, "Dia da Liberdade", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 5, 1).Date, "Dia do Trabalhador", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 6, 3).Date, "Corpo de Deus", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 6, 10).Date, "Dia de Portugal", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 8, 15).Date, "Nossa Senhora da Assunção", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 10, 5).Date, "Implantação da República", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 11, 1).Date, "Dia de Todos os Santos", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 12, 1).Date, "Restauração da Independência", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 12, 8).Date, "Imaculada Conceição", 1, 1, 1, 0, 1, _LogVersao)
            ActualizacoesFuncoes.CriaFeriado(2021, New DateTime(2021, 12, 25).Date, "Natal", 1, 1, 1, 0, 1, _LogVersao)

        End If

    End Sub

End Class
End Namespace
