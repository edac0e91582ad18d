' Calls CriaValoresTabelaRubricaDescontaDescontos for rubric ND580, tagged with this update's log
' label. The call is skipped once the Versao table already lists this version string.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.[Shared]
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013182 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.182"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 3, 6, 19, 45, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.182"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        ' Four ones and a trailing zero are passed along with the log label; how they are used is
        ' decided inside the helper.
        ActualizacoesFuncoes.CriaValoresTabelaRubricaDescontaDescontos("ND580", 1, 1, 1, 1, 0, _LogVersao)

    End Sub

End Class
End Namespace
