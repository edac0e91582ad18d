' Moves entries of ME_VinculoEntidade whose Entidade is 'Outro' from CodEntVinculo 4 to 9. It
' stamps ModifiedOn with the server time and ModifiedBy with this update's label, and only runs
' when the Versao table does not yet list this version.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.[Shared]
Imports LorroTix.DALPESSOAL
Namespace LorroTix
Class Pessoal_2013184 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.184"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 3, 11, 12, 10, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.184"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        ' Matching rows no longer have code 4 once changed, so running the statement again would
        ' change nothing. Rows with code 4 and any other Entidade are left as they are.
        strSQL = "UPDATE ME_VinculoEntidade SET CodEntVinculo = 9, ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (CodEntVinculo = 4) AND (Entidade = 'Outro')"
        SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
    End Sub

End Class
End Namespace
