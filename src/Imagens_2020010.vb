Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Version and CreatedOn are independent values here: the version reads 2020.010 while the
''' timestamp's year is the following one, so neither can be worked out from the other.
''' </summary>
Friend Class Imagens_2020010
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 7, 1, 17, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.010"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Creates DocumentosEstatutoAluno with no key name given. NomeFicheiro is VARCHAR_50, so
        ' stored file names are limited to 50 characters, against 255 in DocumentosTurma.
        Dim lst As New Dictionary(Of String, BDs.DataType)
        ' Each column name maps to its type. Add throws ArgumentException on a repeated name, so a
        ' duplicate stops the step before CriaTabela runs and no table is created.
        lst.Add("AplicacaoOrigem", BDs.DataType.INT)
        lst.Add("FK_EstatutoAlunoMedidaCorretiva", BDs.DataType.INT)
        lst.Add("FK_EstatutoAlunoProvaRecuperacao", BDs.DataType.INT)
        lst.Add("NomeFicheiro", BDs.DataType.VARCHAR_50)
        lst.Add("Descricao", BDs.DataType.VARCHAR_255)
        lst.Add("Documento", BDs.DataType.IMAGE)
        ' The whole column set goes in one call, so the table is created with all six columns
        ' together rather than column by column.
        CriaTabela("DocumentosEstatutoAluno", lst)
    End Sub
End Class
End Namespace
