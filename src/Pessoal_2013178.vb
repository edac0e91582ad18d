' Makes two CorrigeFeriado calls, each passing two dates, a holiday name and this update's log
' label. ChildRun skips both calls once the Versao table holds this version.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.[Shared]
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013178 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.178"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 2, 4, 15, 37, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.178"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        ' In each call the first date is later than the second. The .Date calls change nothing
        ' here because the constructor already yields midnight.
        ActualizacoesFuncoes.CorrigeFeriado(New Date(2020, 4, 19).Date, New Date(2020, 4, 10).Date, "Sexta-Feira Santa", _LogVersao)
        ActualizacoesFuncoes.CorrigeFeriado(New Date(2020, 6, 20).Date, New Date(2020, 6, 11).Date, "Corpo de Deus", _LogVersao)

    End Sub

End Class
End Namespace
