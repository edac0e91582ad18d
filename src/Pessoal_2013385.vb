' Remaps Actividade codes on every Vencimentos row of the hard-coded year, all months included, as
' a run-once update keyed on its version string. Code 190 becomes 509, 191 and 192 become 510, 197
' becomes 517, 198 becomes 515 and 199 becomes 514.
Imports LorroTix.Helpers
Imports InovarMais
Imports InovarMais.Core
Imports i9.Services.DataBase
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Pessoal_2013385
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.385"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 1, 7, 18, 35, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.385"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim StrSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim Dt As DataTable = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Version", Version))

        ' An existing Versao row for this version stops the update before any change.
        If Dt.Rows.Count > 0 Then Exit Sub

        ' The five statements are sent as one batch in a single SQL.X call. No target code is also
        ' a source code, so the order of the statements cannot chain one remap into another.
        StrSql = "UPDATE Vencimentos SET Actividade = 509 WHERE Ano = 2025 AND Actividade = 190 ; "
        StrSql = StrSql & "UPDATE Vencimentos SET Actividade = 510 WHERE Ano = 2025 AND Actividade IN (191, 192) ; "
        StrSql = StrSql & "UPDATE Vencimentos SET Actividade = 517 WHERE Ano = 2025 AND Actividade = 197 ; "
        StrSql = StrSql & "UPDATE Vencimentos SET Actividade = 515 WHERE Ano = 2025 AND Actividade = 198 ; "
        StrSql = StrSql & "UPDATE Vencimentos SET Actividade = 514 WHERE Ano = 2025 AND Actividade = 199 "
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)

    End Sub

End Class
End Namespace
