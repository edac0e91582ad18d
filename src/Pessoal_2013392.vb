' Adds two nullable DATETIME columns, DataDaDispensa on PessoalAulasObservadas and
' TS_DataB18002577F on Pessoal. It first runs the same Versao check as the other updates, so
' ChildRun returns without creating anything when this version string is already present. Run only
' delegates to the inherited MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports i9.Services
Imports InovarMais.Core.Extensions


Namespace LorroTix
Class Pessoal_2013392
    Inherits PessoalHelper
    Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.392"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 3, 27, 9, 5, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.392"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim Rst As DataTable
        Dim Qry As String

        Qry = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Rst = SQL.Q(Bd, Qry, SQL.Parameter("Version", Version))

        If Rst.Rows.Count > 0 Then Exit Sub


        ' Both date columns pass Nothing as the last argument, where the text and number columns
        ' in these updates pass a literal such as "0" or "''".
        CriaCampo("DataDaDispensa", "PessoalAulasObservadas", "DATETIME NULL", Nothing)
        CriaCampo("TS_DataB18002577F", "Pessoal", "DATETIME NULL", Nothing)

    End Sub


End Class
End Namespace
