' Adds two columns to the DocumentosAluno table and creates a DocumentosTurma table with nine
' typed columns, all in the Imagens database. Run passes pkEscola to the inherited MotherRun.
' ChildRun does the two CriaCampo calls first and then builds the column map for CriaTabela.
Imports InovarMais
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Imagens_2017002
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 1, 17, 10, 12, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' CriaCampo takes the type as text here, so GetDescription converts each BDs.DataType
        ' value. The BIT column also gets 0 as a fourth argument.
        CriaCampo("Publicar", DALIMAGENS.Schema.DocumentosAluno.TableName, BDs.DataType.BIT.GetDescription(), 0)
        CriaCampo("PublicarAte", DALIMAGENS.Schema.DocumentosAluno.TableName, BDs.DataType.DATETIME.GetDescription())

        ' Keys are column names and values are BDs.DataType members, which CriaTabela takes
        ' directly without GetDescription. Add throws ArgumentException on a repeated name, so
        ' each column can appear only once.
        Dim lst As New Dictionary(Of String, BDs.DataType)
        lst.Add("FK_Turma", BDs.DataType.INT)
        lst.Add("AplicacaoOrigem", BDs.DataType.INT)
        lst.Add("DataDocumento", BDs.DataType.DATETIME)
        lst.Add("Entidade", BDs.DataType.VARCHAR_255)
        lst.Add("Assunto", BDs.DataType.VARCHAR_500)
        lst.Add("NomeFicheiro", BDs.DataType.VARCHAR_255)
        lst.Add("Documento", BDs.DataType.IMAGE)
        lst.Add("Publicar", BDs.DataType.BIT)
        lst.Add("PublicarAte", BDs.DataType.DATETIME)
        CriaTabela("DocumentosTurma", lst)
    End Sub

    Public Overrides Function Version() As String
        Return "2017.002"
    End Function
End Class
End Namespace
