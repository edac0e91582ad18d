' Adds a nullable VARCHAR(500) NomeAnexos column to E_EmailEnviadoGuias. The work is skipped when
' the Versao table already records this version.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Pessoal_2013185 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.185"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 3, 12, 14, 30, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.185"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        ' Unlike the nullable date and integer columns added in other updates, this one is passed
        ' "''", an empty SQL string literal, as its fourth argument.
        CriaCampo("NomeAnexos", "E_EmailEnviadoGuias", "VARCHAR(500) NULL", "''")

    End Sub

End Class
End Namespace
