' Update step for the personnel data that adds two pay items and the table
' VencimentosColaboracaoTecnica. As in the other steps, ChildRun exits when Versao holds this
' version. Otherwise the two CriaNovaRubricaVencimento calls run, followed by CriaTabela.
Imports System.Data
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core

Namespace LorroTix


Friend Class Pessoal_2013331
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.331"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.bd_pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 11, 15, 12, 40, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2013.331"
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

        ' The two items differ in their codes, their descriptions and the sixth argument, which is
        ' 0 for D1110 and 1 for the Anos Anteriores variant D1120. All the remaining numeric
        ' arguments are the same.
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1110", 1, "010207 A001", "Colaboração Técnica Especializada Doc.", "Col. T. Esp.", 0, 0, 43, 0, 0, 0, 0, 0, "")
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1120", 1, "010207 A009", "Colaboração Técnica Especializada Doc. (Anos Anteriores)", "Col. T. Esp. (AA)", 1, 0, 43, 0, 0, 0, 0, 0, "")

        ' Three nullable columns: FK_Vencimento plus the two FLOAT values ValorFixo and
        ' ValorFixoR, with PK_VencimentoColaboracaoTecnica as the key.
        Dim TabNam As New Dictionary(Of String, String)
        TabNam("FK_Vencimento") = "INT NULL"
        TabNam("ValorFixo") = "FLOAT NULL"
        TabNam("ValorFixoR") = "FLOAT NULL"
        CriaTabela("VencimentosColaboracaoTecnica", TabNam, "PK_VencimentoColaboracaoTecnica")

     End Sub


End Class
End Namespace
