' Sets the family-subsidy income limits for a fixed year and rebuilds that year's non-municipal
' holidays in the Pessoal database. If the version is already recorded in Versao, it does nothing.
' Both steps delegate the row writes to ActualizacoesFuncoes and pass _LogVersao along. The
' holiday step deletes before it creates, so running it again does not produce duplicates.
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Friend Class Pessoal_2013246
    Inherits PessoalHelper    : Implements IUpdateBD

    ''' <summary>
    ''' Passed to every ActualizacoesFuncoes call as the version tag for whatever those helpers
    ''' record.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.246"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 12, 28, 8, 40, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.246"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim SqlScript As String
        Dim dtReader As DataTable

        ' If a Versao row already holds this Version(), the update is treated as applied and no
        ' limits or holidays change.
        SqlScript = "SELECT PK_Versao FROM Versao " & _
                    "WHERE (Ver = '" & Version() & "') " & _
                    "GROUP BY PK_Versao"
        dtReader = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)
        If dtReader.Rows.Count > 0 Then Exit Sub

        '============================================================================================================
        'Insere valores na tabela subsidio familiar
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", 2022, "LimiteInferior", 0, _LogVersao)
        ' Each band's upper limit is one cent below the next band's lower limit. For example, band
        ' 1 ends at 3071.67 and band 2 starts at 3071.68, so every income falls into exactly one
        ' band.
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", 2022, "LimiteSuperior", 3071.67, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", 2022, "LimiteInferior", 3071.68, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", 2022, "LimiteSuperior", 6143.34, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", 2022, "LimiteInferior", 6143.35, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", 2022, "LimiteSuperior", 9215.01, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", 2022, "LimiteInferior", 9215.02, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", 2022, "LimiteSuperior", 15358.35, _LogVersao)
        ' The last band gets only a lower limit and no upper limit is set here.
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", 2022, "LimiteInferior", 15358.36, _LogVersao)

        '============================================================================================================
        '============================================================================================================
        'Insere feriado moveis ano2022

        SqlScript = "DELETE FROM " & Tables.TabFeriado & " WHERE (" & TabFeriado.AnoCivilColumn.QualifiedName & " = 2022) AND (ISNULL(" & TabFeriado.FeriadoMunicipalColumn.QualifiedName & ",0) = 0)"
        ' Removes the year's rows whose FeriadoMunicipal is 0 or null, which keeps municipal
        ' holidays. This must run before the CriaFeriado calls, or reruns would add the national
        ' holidays a second time.
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)

        ' Every holiday is created with the same numeric flags; only the date and name differ
        ' between calls.
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 1, 1).Date, "Ano Novo", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 4, 15).Date, "Sexta-Feira Santa", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 4, 17).Date, "Páscoa", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 4, 25).Date, "Dia da Liberdade", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 5, 1).Date, "Dia do Trabalhador", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 6, 10).Date, "Dia de Portugal", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 6, 16).Date, "Corpo de Deus", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 8, 15).Date, "Nossa Senhora da Assunção", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 10, 5).Date, "Implantação da República", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 11, 1).Date, "Dia de Todos os Santos", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 12, 1).Date, "Restauração da Independência", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 12, 8).Date, "Imaculada Conceição", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2022, New Date(2022, 12, 25).Date, "Natal", 1, 1, 1, 0, 1, _LogVersao)

        '============================================================================================================

    End Sub
End Class
End Namespace
