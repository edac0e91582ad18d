' Corrects the disability bonus table entries whose bracket runs from 24 to 150, then marks one
' absence type with salary-discount flags, all on the Pessoal database. Both steps run only when
' Versao has no row for Version. Both rely on helper routines in ActualizacoesFuncoes, and
' _LogVersao is passed to the one that takes it.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Friend Class Pessoal_2013204
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.204"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 10, 29, 17, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.204"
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

        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        '' vejo se já existe registo para o ano da aplicação
        sqlText = "SELECT AnoCivil FROM TabelaBonificacoesDeficiencia " &
              "WHERE (AnoCivil >= 2020) AND (Valor <> 0) AND (LimiteInferior = 24) AND (LimiteSuperior = 150) "

        ' Rows are not grouped by year, so two matching rows for the same AnoCivil make the
        ' correction below run twice for that year; rows with Valor 0 are left out.
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        Dim Ano As Integer

        For Each rdr As DataRow In dt.Rows
            ' A missing AnoCivil yields 0, which is then passed on as the year.
            Ano = DataRows.Try(rdr, "AnoCivil", 0)

            ' corrijo o registo
            ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(Ano, 24, 150, 24, 150,
                                                                                "Mais do que 24 anos",
                                                                                0, _LogVersao)

        Next


        Dim PkFalta As Integer

        PkFalta = ActualizacoesFuncoes.GetPKFalta(15, "ISOLAMENTO PROFILATICO")
        ' A zero key is treated as not found, so no flags are set.
        If PkFalta <> 0 Then
            ActualizacoesFuncoes.ColocaFaltasQueDescontamNoVencimento(1, 0, 1, 0, 0, 1, 1, 0, 0, 0, 0, PkFalta)
        End If

    End Sub

End Class
End Namespace
