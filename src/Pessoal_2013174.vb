' Adds a ValorDezembro column to PessoalProgressaoCarreira and fills it from the gap between the
' new and current base salary columns. Run hands control to the inherited MotherRun. The update
' itself sits in the ChildRun override, which first checks the Versao table and does nothing once
' this version string is recorded there.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Pessoal_2013174 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.174"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 11, 22, 50, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.174"
    End Function

    ''' <summary>
    ''' Only delegates to the inherited MotherRun; the schema and data work is in ChildRun.
    ''' </summary>
    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        ' Version() is spliced into the query text, so the Ver column must hold exactly the string
        ' returned by Version for the check to match.
        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        ' Any row for this version means the update is already recorded, so both the column
        ' creation and the data fill are skipped.
        If dt.Rows.Count > 0 Then Exit Sub

        CriaCampo("ValorDezembro", "PessoalProgressaoCarreira", "FLOAT NULL", "0")

        ' Only live rows still at 0 are filled; a NULL ValorDezembro fails the equality test and
        ' is left alone. Example: a new base of 1050.456 and a current base of 1000 give 50.46.
        strSQL = "UPDATE PessoalProgressaoCarreira SET ValorDezembro = ROUND(VencimentoBaseNovo - VencimentoBaseAtual,2) " &
                 "WHERE (ValorDezembro = 0) AND (DeletedOn IS NULL)"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
    End Sub

End Class
End Namespace
