' Widens InformServicos in FaltasFuncionarios and ObservacoesAutorizacao in ComunicacaoFaltas to
' VARCHAR(500) NULL, skipping both when Versao already lists this version.
Namespace LorroTix
Class Pessoal_2013420
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.420"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 9, 14, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.420"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' verifica se já está aplicada
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version()))
        If DT.Rows.Count > 0 Then Exit Sub

        'aumentar tamanho do campo de informação dada pelo secretariado
        AlterarTamanhoCampoNaTabela("FaltasFuncionarios", "InformServicos", "VARCHAR(500) NULL")
        ' This changes a different table from the line above, and neither change uses the other's
        ' result, so their order does not matter.
        AlterarTamanhoCampoNaTabela("ComunicacaoFaltas", "ObservacoesAutorizacao", "VARCHAR(500) NULL")

    End Sub

End Class
End Namespace
