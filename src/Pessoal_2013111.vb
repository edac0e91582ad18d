Namespace LorroTix
Friend Class Pessoal_2013111
    Inherits PessoalHelper
    Implements IUpdateBD
    Private _LogVersao As String = "Atualizacao 2013.111"

#Region "[Classe]"

#End Region

#Region "[Sobreposto]"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 10, 19, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        ' Exit when Versao already lists this version, so the description update is not repeated.
        If dt.Rows.Count > 0 Then
            Return
        End If

        DALPESSOAL.ActualizacoesFuncoes.UpdateCodigoSituacoCGA("43", "Cessação de funções")

    End Sub

    Overrides Function Version() As String
        Return "2013.111"
    End Function
#End Region

End Class
End Namespace
