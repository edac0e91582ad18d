' An EnsinoBasico update step that renames a column of CA_MonitorizacaoMetas and then creates the
' CA_AvaliacaoMetas table. Like the other Caderneta steps, BDsUpdater finds it through IUpdateBD,
' and it hands Run to the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Friend Class Caderneta_2013003
    Inherits CadernetaHelper
    Implements IUpdateBD

    Public Shadows ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.EnsinoBasico
        End Get
    End Property

    Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 11, 7, 12, 5, 0)
        End Get
    End Property

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        'ALTERAÇAO -> Altera nome do campo na tabela, de "FK_TabelaAvaliacaoQuantitativaQualitativa" do "CA_MonitorizacaoMetas" para "FK_AvaliacaoMetas"
        AlteraNomeCampoNaTabela("CA_MonitorizacaoMetas", "FK_TabelaAvaliacaoQuantitativaQualitativa", "FK_AvaliacaoMetas")

        'ADICIONA -> Tabela "CA_AvaliacaoMetas"
        Dim f As New Dictionary(Of String, String)
        ' Each key is a column name and each value is the SQL type text that CriaTabela receives
        ' for that column.
        f("Descricao") = "varchar(250)"
        f("ValorBaseCem") = "varchar(250)"
        f("Sigla") = "varchar(250)"
        f("AnoLetivo") = "int"
        f("FK_NivelEnsino") = "int"
        f("Positiva") = "bit"
        f("Ordem") = "int"

        CriaTabela("CA_AvaliacaoMetas", f, "")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.003"
    End Function

End Class
End Namespace
