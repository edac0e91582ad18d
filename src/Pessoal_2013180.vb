' Adds a nullable integer FK_Pessoal_Desconto column to GuiasVencimentos. The work is skipped when
' the Versao table already lists this version string.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.[Shared]
Imports LorroTix.DALPESSOAL
Namespace LorroTix
Class Pessoal_2013180 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.180"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 2, 17, 19, 20, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.180"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        ' Only the column is created here, with no constraint or index. Nothing is passed as the
        ' fourth argument, so this call supplies no value for existing rows.
        CriaCampo("FK_Pessoal_Desconto", "GuiasVencimentos", "INT NULL", Nothing)

    End Sub

End Class
End Namespace
