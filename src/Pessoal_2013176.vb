' Adds CreatedOn, CreatedBy, ModifiedOn and ModifiedBy columns to both PessoalHabilitacoes and
' PessoalEstagio. ChildRun checks the Versao table first. When this version is not yet recorded,
' it makes one CriaCampo call per column per table, eight in all.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Pessoal_2013176 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.176"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 1, 9, 16, 10, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.176"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        ' All four columns are nullable, and Nothing is passed as the fourth argument instead of
        ' the string values used in other updates. No value is passed for rows that already exist.
        CriaCampo("CreatedOn", "PessoalHabilitacoes", "DATETIME NULL", Nothing)
        CriaCampo("CreatedBy", "PessoalHabilitacoes", "VARCHAR(100) NULL", Nothing)
        CriaCampo("ModifiedOn", "PessoalHabilitacoes", "DATETIME NULL", Nothing)
        CriaCampo("ModifiedBy", "PessoalHabilitacoes", "VARCHAR(100) NULL", Nothing)

        ' Same four columns with the same types as above, so both tables end up with matching
        ' Created and Modified fields.
        CriaCampo("CreatedOn", "PessoalEstagio", "DATETIME NULL", Nothing)
        CriaCampo("CreatedBy", "PessoalEstagio", "VARCHAR(100) NULL", Nothing)
        CriaCampo("ModifiedOn", "PessoalEstagio", "DATETIME NULL", Nothing)
        CriaCampo("ModifiedBy", "PessoalEstagio", "VARCHAR(100) NULL", Nothing)
    End Sub

End Class
End Namespace
