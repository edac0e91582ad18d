' Run first adds the INT columns FK_Modulo and AplicacaoOrigem to P_ProfessorTeste where they are
' missing, then calls the evaluations V3 API's UpgradeDataFromV2 for the Regular database;
' ChildRun is empty.
Namespace LorroTix
Friend Class CriteriosAvaliacaoProfissional
    Inherits RegularHelper

    Public Overrides Sub ChildRun(pkEscola As Integer)

    End Sub

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()

        CriaCamposProfissionalProfessorTeste()
        MigraAPIAvaliacoesParaV3()
    End Sub

    Private Sub CriaCamposProfissionalProfessorTeste()
        Dim tabela = "P_ProfessorTeste"
        Dim campoModulo = "FK_Modulo"
        Dim campoAplicacao = "AplicacaoOrigem"

        ' Each column is checked on its own, so a table that already holds one of them gets only
        ' the other.
        If Not VerificaExisteCampoTabela(tabela, campoModulo) Then
            CriaCampo(campoModulo, tabela, BDs.DataType.INT, 0)
        End If
        If Not VerificaExisteCampoTabela(tabela, campoAplicacao) Then
            CriaCampo(campoAplicacao, tabela, BDs.DataType.INT, 2)
        End If

    End Sub

    Private Sub MigraAPIAvaliacoesParaV3()
        InovarMais.Avaliacoes.V3.API.UpgradeDataFromV2(InovarMais.Core.Shared.BdItem.Regular)
    End Sub
End Class
End Namespace
