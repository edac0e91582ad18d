' Creates two tables in the Imagens database, Pessoal_AtualizacaoDados and
' Pessoal_AtualizacaoDadosFormacaoes, from maps of column name to SQL type text. Run passes
' pkEscola to the inherited MotherRun. ChildRun builds one dictionary, uses it for the first
' table, then refills it for the second.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2022002
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 5, 18, 14, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2022.002"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        'CREATETABLE PessoalAtualizacaoDados  ( Pk,FK_AtualizacaoDados, Documento, NomeFile, DescricaoFicheiro)
        Dim lista As New Dictionary(Of String, String) From {
            {"FK_AtualizacaoDados", "INT"},
            {"Documento", "IMAGE"},
            {"NomeFicheiro", "VARCHAR(100)"},
            {"DescricaoFicheiro", "VARCHAR(100)"}
        }
        ' The third argument is the PK_ column name, given apart from the map. The map itself
        ' holds only the four other columns.
        CriaTabela("Pessoal_AtualizacaoDados", lista, "PK_PessoalAtualizacaoDados")

        ' Clearing and refilling the same dictionary gives the second table five columns, with
        ' FK_AcaoFormacao added to the four of the first. Without Clear, Add would throw on the
        ' repeated names.
        lista.Clear()
        'CREATETABLE PessoalAtualizacaoDadosFormacoes  (PK_PessoalAtalizacaoDadosFormacoes, FK_AtualizacaoDados, FK_AcaoFormacao, Documento, NomeFile, DescricaoFicheiro)
        lista.Add("FK_AtualizacaoDados", "INT")
        lista.Add("FK_AcaoFormacao", "INT")
        lista.Add("Documento", "IMAGE")
        lista.Add("NomeFicheiro", "VARCHAR(100)")
        lista.Add("DescricaoFicheiro", "VARCHAR(100)")
        CriaTabela("Pessoal_AtualizacaoDadosFormacaoes", lista, "PK_PessoalAtualizacaoDadosFormcaoes")
    End Sub

End Class
End Namespace
