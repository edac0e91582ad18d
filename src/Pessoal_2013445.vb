' Adds a nullable DATETIME column DataPlanoFormacao to the PessoalAvaliacaoDesempenho table. Run
' delegates to the inherited MotherRun. ChildRun creates the column only when Versao has no row
' for the string returned by Version.
Imports i9.Services
Imports i9.Services.UpdateDB
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013445
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.445"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 2, 10, 9, 10, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.445"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim strSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim result = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, strSql, InovarMais.Core.SQL.Parameter(Of String)("Version", Version))
        ' Any matching row ends the call before the schema change, so a database already marked
        ' with this version is left as it is.
        If result.Rows.Count > 0 Then Exit Sub

        CriaCampo("DataPlanoFormacao", "PessoalAvaliacaoDesempenho", "DATETIME NULL", Nothing)
    End Sub

End Class
End Namespace
