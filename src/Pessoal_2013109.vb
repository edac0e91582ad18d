Namespace LorroTix
Friend Class Pessoal_2013109
    Inherits PessoalHelper
    Implements IUpdateBD
    Private _LogVersao As String = "Atualizacao 2013.109"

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
            Return New Date(2017, 09, 15, 14, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        ' A recorded version ends the update here, so running it again does not add duplicate
        ' rubrics.
        If dt.Rows.Count > 0 Then
            Return
        End If

        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D840", 1, "010212 A0D9", "Compensação por Caducidade do Contrato (Anos Anteriores)", "Cad. Contr. (AA)", 0, 0, 8, 0, 0, 0, 0, 0, _LogVersao)
        ' The key is looked up by rubric code, so this call must stay after
        ' CriaNovaRubricaVencimento for the same code.
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("D840"))

        ' This rubric has the same description and short name as D840 and differs only in its
        ' code, its second argument (0 instead of 1) and its classification string.
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1000", 0, "010212 A0E9", "Compensação por Caducidade do Contrato (Anos Anteriores)", "Cad. Contr. (AA)", 0, 0, 8, 0, 0, 0, 0, 0, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("ND1000"))

    End Sub

    Overrides Function Version() As String
        Return "2013.109"
    End Function
#End Region

End Class
End Namespace
