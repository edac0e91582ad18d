' Update step for the personnel data that adds one bank record, once. Run passes control to the
' inherited MotherRun, and the work sits in the ChildRun override. ChildRun first looks up its own
' version in the Versao table and stops if it is already there, so repeating the step changes
' nothing.
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Namespace LorroTix
Friend Class Pessoal_2013324
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.324"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.bd_pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 09, 8, 17, 50, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2013.324"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        '######################################################################
        'VERIFICA SE A VERSAO JA FOI EXECUTADA ANTERIORMENTE - NAO ALTERAR
        Dim SqlVersao As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        ' Any Versao row whose Ver equals Version() means this step has already run. The guard
        ' must stay ahead of every change.
        Dim dt As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SqlVersao, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        ' The bank insert sits after the guard, so this step adds it at most once.
        ActualizacoesFuncoes.CriaNovoRegistoBP_Bancos("0235", "BANCO CARREGOSA")

    End Sub


End Class
End Namespace
