' Raises the amount 645.07 to 665 in two places on the Pessoal database: RemuneracaoTransitoria of
' active employees and Vencimento of Escaloes rows. For each table it first selects the rows still
' at 645.07, writes their keys and old amounts to D_LOG in one entry, and only then runs the
' UPDATE. That order matters, because once the UPDATE has run the select finds nothing left to
' log. Everything is skipped when Versao already holds this version.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013210
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.210"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 1, 3, 15, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.210"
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

        '' Actualizar todos os trabalhadores que tenham como Remuneração 645.07 para 665 e há progressões para 665

        ' 645.07 - valor antigo
        ' 665 	- valor novo

        ' ver que trabalhadores têm a remuneração - 645.07
        ' vai-se fazer update dos trabahadores e irá fazer uma reactualização

        sqlText = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria = 645.07) AND (Activo <> 0) "

        ' Only active employees are read, matching the UPDATE filter below, so the log lists the
        ' same rows that change.
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        Dim _log As String

        _log = ""
        Dim pkP As Integer
        Dim vencimento As Double

        For Each rdr As DataRow In dt.Rows
            pkP = DataRows.Try(rdr, "PK_Pessoal", 0)
            vencimento = DataRows.Try(Of Double)(rdr, "RemuneracaoTransitoria", 0.0)

            ' Each row adds one entry to a single string; for example, key 12 adds "PK:12, Remun:"
            ' followed by the amount and a semicolon.
            _log = _log & "PK:" & pkP & ", Remun:" & vencimento & ";"

        Next

        ' With no matching rows the string stays empty and no D_LOG entry is written.
        If Trim(_log) <> "" Then
            sqlText = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' The year 2021 and both author columns are fixed values; the entry type names the
            ' employee table.
            sqlText = sqlText & "VALUES (" & 2021 & ", 'ATUALIZACAO SALARIO MINIMO 665 PESSOAL', '" & _log & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)
        End If

        sqlText = "UPDATE Pessoal SET RemuneracaoTransitoria = 665 " &
             "WHERE (RemuneracaoTransitoria = 645.07) AND (Activo <> 0)"

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        '' Escaloes
        _log = ""
        ' The buffer was cleared first so the Escaloes entry holds none of the employee keys;
        ' unlike the employee step, no active filter applies here.
        sqlText = "SELECT PK_Escaloes, Vencimento FROM Escaloes WHERE (Vencimento = 645.07) "

        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        Dim pkE As Integer

        For Each rdr As DataRow In dt.Rows
            pkE = DataRows.Try(rdr, "PK_Escaloes", 0)
            vencimento = DataRows.Try(Of Double)(rdr, "Vencimento", 0.0)

            _log = _log & "PK:" & pkE & ", Remun:" & vencimento & ";"

        Next

        If Trim(_log) <> "" Then
            sqlText = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            sqlText = sqlText & "VALUES (" & 2021 & ", 'ATUALIZACAO SALARIO MINIMO 665 ESCALOES', '" & _log & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)
        End If

        ' Every Escaloes row at 645.07 is changed, matching the rows just logged.
        sqlText = "UPDATE Escaloes SET Vencimento = 665 " &
            "WHERE (Vencimento = 645.07) "

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

    End Sub

End Class
End Namespace
