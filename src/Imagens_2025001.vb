Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Step 2025.001 for the Imagens database. It adds one table of four columns through CriaTabela.
''' </summary>
Friend Class Imagens_2025001
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 6, 11, 14, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.001"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' As in the other steps, Run only forwards the school key to MotherRun; the schema change
        ' is in ChildRun.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Creates DocumentosGallerexCandidaturas from DataType values, with no key name given. The
        ' From initializer calls Dictionary.Add, so a repeated column name throws.
        Dim lista As New Dictionary(Of String, BDs.DataType) From {
            {"FK_Candidatura", BDs.DataType.INT},
            {"NomeFicheiro", BDs.DataType.VARCHAR_100},
            {"Descricao", BDs.DataType.VARCHAR_255},
            {"Documento", BDs.DataType.IMAGE}
        }
        ' NomeFicheiro here is VARCHAR_100, double the 50-character limit in
        ' DocumentosEstatutoAluno, so the two document tables accept file names of different
        ' lengths.
        CriaTabela("DocumentosGallerexCandidaturas", lista)
    End Sub

End Class
End Namespace
