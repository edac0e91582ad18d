' Update step for the personnel data that creates the RequisicaoFundosResumo table. As in the
' sibling steps, Run delegates to the inherited MotherRun, and the ChildRun override exits early
' when Versao already holds this version. Otherwise ChildRun builds a column map and hands it to
' CriaTabela.
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Namespace LorroTix
Friend Class Pessoal_2013326
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.326"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.bd_pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 10, 05, 13, 10, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2013.326"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        '######################################################################
        'VERIFICA SE A VERSAO JA FOI EXECUTADA ANTERIORMENTE - NAO ALTERAR
        Dim SqlVersao As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SqlVersao, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        ' Keys are column names and values are their SQL type text. The indexer overwrites on a
        ' repeated key, so a duplicated name yields one column, not two.
        Dim TabNam As New Dictionary(Of String, String)
        TabNam("Fk_RequisicaoFundos") = "INT"
        TabNam("TipoRegisto") = "INT"
        TabNam("DescricaoRegisto") = "VARCHAR(100)"
        TabNam("FK_FolhaCofre") = "INT"
        TabNam("ValorEntradaFC") = "FLOAT"
        TabNam("DataEntradaFC") = "DATETIME"

        ' The third argument names the primary-key column, which is not part of the map.
        CriaTabela("RequisicaoFundosResumo", TabNam, "PK_RequisicaoFundosResumo")


    End Sub


End Class
End Namespace
