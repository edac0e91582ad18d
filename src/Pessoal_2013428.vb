' Applies a database update to the Pessoal database unless the Versao table already holds this
' version string. ChildRun rebuilds one year's non-municipal holidays by deleting them and
' recreating a fixed list through CriaFeriado. Then, for every school except one contributor
' number, it calls UpdateSalarioMinimo. That method raises active staff pay and exact-match
' Escaloes amounts to the new value. Before each UPDATE it writes the prior values of the affected
' rows to D_LOG. Run hands control to the inherited MotherRun, and ChildRun holds the work.
Imports System.Data.SqlClient
Imports LorroTix.DALPESSOAL
Imports LorroTix.Entidades
Imports LorroTix.PessoalHelper

Namespace LorroTix
Class Pessoal_2013428
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Implementação da Interface IUpdateBD"

    ''' <summary>
    ''' Recorded as CreatedBy and ModifiedBy on the D_LOG rows and passed to each CriaFeriado call.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.428"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 1, 5, 12, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.428"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim Subdt As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter(Of String)("Version", Version))
        If Subdt.Rows.Count > 0 Then
            Exit Sub
        End If

        'Apagar feriados não municipais para não dubplicar
        sql = "DELETE FROM " & Tables.TabFeriado & " WHERE " _
                             & "(" & TabFeriado.AnoCivilColumn.QualifiedName & " = 2026) " _
                             & "AND (ISNULL(" & TabFeriado.FeriadoMunicipalColumn.QualifiedName & ",0) = 0)"
        ' ISNULL makes a NULL FeriadoMunicipal count as non-municipal, so those rows are deleted
        ' too. Rows flagged as municipal survive, and the calls below recreate the fixed list in
        ' full.
        InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 1, 1).Date, "Ano Novo", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 4, 3).Date, "Sexta-Feira Santa", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 4, 5).Date, "Páscoa", 1, 1, 1, 0, 1, _LogVersao)

        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 4, 25).Date, "Dia da Liberdade", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 5, 1).Date, "Dia do Trabalhador", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 6, 10).Date, "Dia de Portugal", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 6, 4).Date, "Corpo de Deus", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 8, 15).Date, "Nossa Senhora da Assunção", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 10, 5).Date, "Implantação da República", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 11, 1).Date, "Dia de Todos os Santos", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 12, 1).Date, "Restauração da Independência", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 12, 8).Date, "Imaculada Conceição", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2026, New DateTime(2026, 12, 25).Date, "Natal", 1, 1, 1, 0, 1, _LogVersao)

        'Pegar o numero de contribuinte da escola
        sql = "SELECT NC FROM Escola GROUP BY NC"
        ' GROUP BY NC returns one row per distinct number, and only the first row is compared.
        ' With no rows the check is skipped and the salary update still runs.
        Subdt = InovarMais.Core.SQL.Q(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        If Subdt.Rows.Count > 0 Then
            'Para todos os clientes exceto o deste contribuinte, alterar na BD
            If InovarMais.Core.Extensions.Data.DataRows.Try(Subdt.Rows(0), "NC", "0") = "600063500" Then Exit Sub
        End If

        'Alterar o Salario Minimo
        UpdateSalarioMinimo(878.41, 920, _LogVersao)

    End Sub
    ''' <summary>
    ''' Works in two passes, each logged and then applied. In Pessoal, active staff whose
    ''' RemuneracaoTransitoria is above 0 and below ValorNovo are raised to ValorNovo. With (878.41,
    ''' 920), a value of 900 becomes 920, while 0 or 950 is left alone, and ValorAntigo plays no
    ''' part. In Escaloes, only rows equal to ValorAntigo change, so 878.41 becomes 920 but 900
    ''' stays.
    ''' </summary>
    Private Sub UpdateSalarioMinimo(ValorAntigo As Double, ValorNovo As Double, UtilizadorLOG As String)

        'Atualizar pessoal
        Dim SqlCmd As String
        ' Replace turns the culture-formatted Double into a SQL literal. Where the decimal
        ' separator is a comma, 878.41 prints as '878,41' and becomes '878.41'.
        SqlCmd = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0) "
        Dim dT As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlCmd, InovarMais.Core.SQL.EmptyParam)
        Dim LOG As String = ""
        For Each dR As DataRow In dT.Rows
            Dim Pk_Pessoal As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(dR, "PK_Pessoal", 0)
            Dim Remun As Double = InovarMais.Core.Extensions.Data.DataRows.Try(dR, "RemuneracaoTransitoria", 0.0)
            ' Builds one entry per row, such as 'PK:17, Remun:900;', so the prior values sit in a
            ' single D_LOG record.
            LOG &= "PK:" & Pk_Pessoal & ", Remun:" & Remun & ";"
        Next

        ' A D_LOG row is written only when at least one row matched.
        If Trim(LOG) <> "" Then
            'Gravar a info no D_LOG
            SqlCmd = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            SqlCmd &= "VALUES (2026, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " PESSOAL', '" & LOG & "', NULL, " _
                           & "GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlCmd, InovarMais.Core.SQL.EmptyParam)
        End If

        ' Uses the same WHERE clause as the SELECT above, so the rows logged are the rows changed.
        ' Afterwards no active positive value stays below ValorNovo, so a repeat run changes
        ' nothing.
        SqlCmd = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(ValorNovo, ",", ".") & " WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0)"
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlCmd, InovarMais.Core.SQL.EmptyParam)

        'Atualizar a tabela de escalões
        LOG = ""
        ' Matches the stored amount by exact equality, so a Vencimento that differs from
        ' ValorAntigo by any fraction is neither logged nor updated.
        SqlCmd = "SELECT PK_Escaloes, Vencimento FROM Escaloes WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        dT = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlCmd, InovarMais.Core.SQL.EmptyParam)
        For Each dR As DataRow In dT.Rows
            Dim Pk_Escalao As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(dR, "PK_Escaloes", 0)
            Dim Remun As Double = InovarMais.Core.Extensions.Data.DataRows.Try(dR, "Vencimento", 0.0)
            LOG &= "PK:" & Pk_Escalao & ", Remun:" & Remun & ";"
        Next

        If Trim(LOG) <> "" Then
            'Gravar a info no D_LOG
            SqlCmd = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            SqlCmd &= "VALUES (2026, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " ESCALOES', '" & LOG & "', NULL, " _
                           & "GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlCmd, InovarMais.Core.SQL.EmptyParam)
        End If

        ' Runs after the Escaloes log is written, so D_LOG holds the amounts as they were before
        ' this change.
        SqlCmd = "UPDATE Escaloes SET Vencimento = " & Replace(ValorNovo, ",", ".") & " WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlCmd, InovarMais.Core.SQL.EmptyParam)

    End Sub

#End Region

End Class
End Namespace
