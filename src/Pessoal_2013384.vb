' Applies a run-once update to the Pessoal database in a fixed order. It deletes and recreates the
' year's non-municipal holidays, then rewrites six subsidy brackets through
' CorrigeValorTabelaSubsidioFamiliar. Unless the first Escola NC matches one excluded value, it
' then raises minimum pay in staff and pay-step tables and resets the Escola code columns.
' ChildRun holds the steps and stops at once when Versao already lists this version.
' UpdateSalarioMinimo writes each row it is about to change into D_LOG before updating it.
Imports LorroTix.Helpers
Imports InovarMais
Imports InovarMais.Core
Imports i9.Services.DataBase
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Pessoal_2013384
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Label passed as the log/user argument to every helper call and written to the CreatedBy and
    ''' ModifiedBy columns of D_LOG.
    ''' </summary>
    Dim _LogVersao As String = "Atualização 2013.384"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    ''' <summary>
    ''' A fixed timestamp is built on each read, so every call returns the same value.
    ''' </summary>
    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 1, 2, 14, 45, 0)
        End Get
    End Property

    ''' <summary>
    ''' This string is matched against Versao.Ver by the guard in ChildRun, so changing it changes
    ''' which existing Versao row suppresses the update.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.384"
    End Function

    ''' <summary>
    ''' Entry point for IUpdateBD. The update's own steps live in ChildRun, which overrides the base
    ''' member.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim StrSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim Dt As DataTable = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Version", Version))

        ' Any matching row means this version is already recorded, so nothing below runs. With no
        ' row, every step runs in order.
        If Dt.Rows.Count > 0 Then Exit Sub

        ' -- eliminar os feriados do Ano atual para não haver duplicados --
        StrSql = "DELETE FROM " & DALPESSOAL.Tables.TabFeriado _
            & " WHERE (" & DALPESSOAL.TabFeriado.AnoCivilColumn.QualifiedName & " = 2025)" _
            & " AND (ISNULL(" & DALPESSOAL.TabFeriado.FeriadoMunicipalColumn.QualifiedName & ",0) = 0)"
        ' ISNULL maps a null flag to 0, so only rows whose FeriadoMunicipal is non-zero survive
        ' the delete.
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)

        ' ------------------------------------------
        ' --           Inicio dos Feriados        --
        ' ------------------------------------------
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 1, 1).Date, "Ano Novo", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 4, 18).Date, "Sexta-Feira Santa", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 4, 20).Date, "Páscoa", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 4, 25).Date, "Dia da Liberdade", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 5, 1).Date, "Dia do Trabalhador", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 6, 10).Date, "Dia de Portugal", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 6, 19).Date, "Corpo de Deus", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 8, 15).Date, "Nossa Senhora da Assunção", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 10, 5).Date, "Implantação da República", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 11, 1).Date, "Dia de Todos os Santos", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 12, 1).Date, "Restauração da Independência", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 12, 8).Date, "Imaculada Conceição", 1, 1, 1, 0, 1, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2025, New Date(2025, 12, 25).Date, "Natal", 1, 1, 1, 0, 1, _LogVersao)
        ' ------------------------------------------
        ' --              Fim dos Feriados        --
        ' ------------------------------------------
        ' --actualizar tabela de escalões de abono para ano 2025--
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", 2025, 0.0, 3363.01, 183.03, 72, 72, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", 2025, 3363.02, 6726.02, 154.92, 72, 72, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", 2025, 6726.03, 11434.23, 126.57, 56.86, 52.09, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", 2025, 11434.24, 16815.05, 84.75, 42.91, 0, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", 2025, 16815.06, 999999.99, 0, 0, 0, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("6", 2025, 16815.06, 99999999.0, 0, 0, 0, _LogVersao)

        ' ---------------------------------------------------------------------------------------
        ' --atualizar tabelas do salário mínimo para 870,00 * (fluxo para nova periodificação) --
        ' ---------------------------------------------------------------------------------------
        StrSql = "SELECT NC FROM Escola GROUP BY NC"
        ' GROUP BY returns each distinct NC once. Only the first row returned is tested below.
        Dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)
        If Dt.Rows.Count > 0 Then
            ' Try falls back to "0" when NC is missing or unreadable, and "0" never equals the
            ' excluded value, so such databases continue. An empty Escola table skips the test
            ' too. On a match the method ends after the holidays and brackets are written but
            ' before the pay and Escola changes.
            If Core.Extensions.Data.DataRows.Try(Of String)(Dt.Rows(0), "NC", "0") = "600063500" Then
                Exit Sub
            End If
        End If

        ' Staff pay below 870.0 is raised whatever its current amount. Pay steps change only where
        ' they hold exactly 821.83.
        Call UpdateSalarioMinimo(821.83, 870.0, _LogVersao)

        ' There is no WHERE clause, so every Escola row receives these five codes.
        StrSql = "UPDATE Escola SET EscolaMin = '09', EscolaSE = '00', EscolaCap = '05', EscolaDiv = '01', EscolaSub = '01'"
        SQL.X(BdItem.Pessoal, StrSql, SQL.EmptyParam)

    End Sub

    ''' <summary>
    ''' Each SELECT uses the same filter as the UPDATE that follows, so the D_LOG entry lists
    ''' exactly the rows about to change, with their prior values. Running an UPDATE first would
    ''' leave nothing matching to log.
    ''' </summary>
    Private Sub UpdateSalarioMinimo(ValorAntigo As Double, ValorNovo As Double, UtilizadorLOG As String)
        Dim _pk As Integer
        Dim _Valor As Double
        ' Replace turns the culture-formatted number into SQL syntax. Under a comma-decimal
        ' culture, 870.5 becomes "870,5" and then "870.5", while 870.0 converts to "870". Zero or
        ' negative pay and inactive staff are excluded.
        Dim StrSql As String = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0) "
        Dim Dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)
        Dim comp As String = ""

        For Each D As DataRow In Dt.Rows
            _pk = Core.Extensions.Data.DataRows.Try(Of Integer)(D, "PK_Pessoal", 0)
            _Valor = Core.Extensions.Data.DataRows.Try(Of Double)(D, "RemuneracaoTransitoria", 0)
            ' One fragment is appended per row. For example, PK 12 with 800.5 under a
            ' comma-decimal culture adds "PK:12, Remun:800,5;".
            comp = comp & "PK:" & _pk & ", Remun:" & _Valor & ";"
        Next

        ' An empty selection writes no log row. The UPDATE below still runs, but with the same
        ' filter it finds nothing to change.
        If Trim(comp) <> "" Then
            StrSql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' ValorNovo is concatenated here without Replace, so the log type shows the culture
            ' form, "870" for 870.0.
            StrSql = StrSql & "VALUES (2025, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " PESSOAL', '" & comp & "', NULL,"
            StrSql = StrSql & " GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)
        End If

        StrSql = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(ValorNovo, ",", ".") & " WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0)"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)


        comp = ""
        ' Pay steps are matched by exact equality with ValorAntigo, so a step stored at any other
        ' amount, including one already at ValorNovo, is left alone.
        StrSql = "SELECT PK_Escaloes, Vencimento FROM Escaloes WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        Dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)

        For Each D As DataRow In Dt.Rows
            _pk = Core.Extensions.Data.DataRows.Try(Of Integer)(D, "PK_Escaloes", 0)
            _Valor = Core.Extensions.Data.DataRows.Try(Of Double)(D, "Vencimento", 0)
            comp = comp & "PK:" & _pk & ", Remun:" & _Valor & ";"
        Next

        ' This follows the same log pattern as the staff rows, tagged ESCALOES instead of PESSOAL.
        If Trim(comp) <> "" Then
            StrSql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            StrSql = StrSql & "VALUES (2025, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " ESCALOES', '" & comp & "', NULL,"
            StrSql = StrSql & " GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)
        End If

        StrSql = "UPDATE Escaloes SET Vencimento = " & Replace(ValorNovo, ",", ".") & " WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)

        ' ---------------------------------------------------------------------------------------
        ' --            HISTÓRICO                                                              --
        ' --           Escola NC 600063500                                                     --
        ' --           Escola EscolaMin = '09', EscolaSE = '00', EscolaCap = '05',             --
        ' --                  EscolaDiv = '01', EscolaSub = '01'                               --
        ' ---------------------------------------------------------------------------------------


    End Sub

End Class
End Namespace
