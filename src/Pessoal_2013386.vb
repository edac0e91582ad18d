' Applies the same Actividade remap as Pessoal_2013385 to Vencimentos rows of the hard-coded year,
' but only where Mes is 1, 21, 31 or 41. It runs once, guarded by its own version string in
' Versao.
Imports LorroTix.Helpers
Imports InovarMais
Imports InovarMais.Core
Imports i9.Services.DataBase
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Pessoal_2013386
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.386"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 1, 10, 11, 35, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.386"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim StrSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim Dt As DataTable = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Version", Version))

        ' If Versao already holds a row for this version, nothing below runs.
        If Dt.Rows.Count > 0 Then Exit Sub

        ' Rows already remapped by Pessoal_2013385 no longer carry codes 190 to 199, so this batch
        ' changes only rows that still do within the listed Mes values. All five statements run as
        ' one batch, and none feeds another.
        StrSql = "UPDATE Vencimentos SET Actividade = 509 WHERE Ano = 2025 AND (Mes IN (1, 21, 31, 41)) AND Actividade = 190 ; "
        StrSql = StrSql & "UPDATE Vencimentos SET Actividade = 510 WHERE Ano = 2025 AND (Mes IN (1, 21, 31, 41)) AND Actividade IN (191, 192) ; "
        StrSql = StrSql & "UPDATE Vencimentos SET Actividade = 517 WHERE Ano = 2025 AND (Mes IN (1, 21, 31, 41)) AND Actividade = 197 ; "
        StrSql = StrSql & "UPDATE Vencimentos SET Actividade = 515 WHERE Ano = 2025 AND (Mes IN (1, 21, 31, 41)) AND Actividade = 198 ; "
        StrSql = StrSql & "UPDATE Vencimentos SET Actividade = 514 WHERE Ano = 2025 AND (Mes IN (1, 21, 31, 41)) AND Actividade = 199 "
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)

    End Sub

End Class
End Namespace
