' Widens two text columns of VencimentosDescontosIRS through AlterarTamanhoCampoNaTabela, skipping
' both when Versao already lists this version.
Namespace LorroTix
Class Pessoal_2013415
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.415"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 11, 6, 14, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.415"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' verifica se já está aplicada
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version()))
        ' A Versao row for this version means both columns were already widened, so neither change
        ' is requested again.
        If DT.Rows.Count > 0 Then Exit Sub

        'aumentar para 200 o tamanho dos campos FTaxaA68 e FTaxaA68AA
        AlterarTamanhoCampoNaTabela("VencimentosDescontosIRS", "FTaxaA68", "VARCHAR(200) NULL")
        ' The type string keeps NULL for both columns, so the new definition still allows empty
        ' values.
        AlterarTamanhoCampoNaTabela("VencimentosDescontosIRS", "FTaxaA68AA", "VARCHAR(200) NULL")

    End Sub
End Class
End Namespace
