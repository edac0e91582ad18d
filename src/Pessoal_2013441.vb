' Adds an integer GrauIncapacidade column to the Pessoal table and fills it for rows flagged with
' ConjugueDeficiente = 'S'. Run hands off to the inherited MotherRun. ChildRun first looks up this
' Version string in Versao and stops if any row matches, so the schema change and the update are
' skipped once the version is recorded.
Imports i9.Services
Imports i9.Services.UpdateDB
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013441
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.441"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 2, 3, 15, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.441"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim strSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim result = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, strSql, InovarMais.Core.SQL.Parameter(Of String)("Version", Version))
        If result.Rows.Count > 0 Then Exit Sub

        ' The column must exist before the UPDATE below refers to it. Reversing these two steps
        ' would fail on any database that lacks the column.
        CriaCampo("GrauIncapacidade", "Pessoal", "INT NULL", Nothing)

        strSql = "UPDATE Pessoal SET GrauIncapacidade = 61 WHERE ConjugueDeficiente = 'S'"
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Pessoal, strSql, InovarMais.Core.SQL.EmptyParam)
    End Sub

End Class
End Namespace
