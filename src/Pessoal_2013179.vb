' Adds an IMAGE column and a VARCHAR(100) column to ExportacaoMISILOG. The usual Versao check
' comes first, and the work is skipped if this version is already listed.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Pessoal_2013179 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.179"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 2, 11, 10, 20, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.179"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        CriaCampo("FicheiroIGEFE", "ExportacaoMISILOG", "IMAGE NULL", Nothing)
        ' The name column is passed "''" as its fourth argument, while the IMAGE column above is
        ' passed Nothing. Only the text column receives an empty SQL string literal.
        CriaCampo("NomeFicheiroIGEFE", "ExportacaoMISILOG", "VARCHAR(100) NULL", "''")

    End Sub

End Class
End Namespace
