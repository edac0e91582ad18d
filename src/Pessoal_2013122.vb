Namespace LorroTix
Friend Class Pessoal_2013122
    Inherits PessoalHelper
    Implements IUpdateBD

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
            Return New Date(2018, 2, 1, 12, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        If dt.Rows.Count > 0 Then
            Return
        End If

        Dim i9_PkTipoFalta As Integer = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(61, "PROCESSO DISCIPLINAR - SUSPENSÃO/INACTIVIDADE")
        ' A key of 0 is treated as no match. When the absence type is not found, both flag calls
        ' are skipped rather than run against key 0.
        If i9_PkTipoFalta <> 0 Then
            DALPESSOAL.ActualizacoesFuncoes.ColocaFaltasQueDescontamNoVencimento(1, 1, 0, 0, 0, 1, 1, 1, 0, 0, 0, i9_PkTipoFalta)
            DALPESSOAL.ActualizacoesFuncoes.ColocaFaltasQueDescontamNoTempoServico(0, 1, 0, 1, 1, 0, 1, i9_PkTipoFalta)
        End If

    End Sub

    Overrides Function Version() As String
        Return "2013.122"
    End Function
#End Region

End Class
End Namespace
