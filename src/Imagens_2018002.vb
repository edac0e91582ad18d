Imports InovarMais
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions

Namespace LorroTix
''' <summary>
''' Schema step for the Imagens database. Bd, CreatedOn and Version identify the step, and only
''' ChildRun changes the schema.
''' </summary>
Friend Class Imagens_2018002
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 6, 14, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.002"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run does no schema work itself; it hands the school key to the inherited MotherRun.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The same BIT column goes into two tables. DocumentosTurma is the table that step
        ' 2017.002 creates.
        CriaCampo("DadosPessoais", "DocumentosAlunos", BDs.DataType.BIT.GetDescription(), 0)
        ' CriaCampo takes the column type as text, so the BIT enum value is first turned into its
        ' description string; the CriaTabela steps pass the enum itself.
        CriaCampo("DadosPessoais", "DocumentosTurma", BDs.DataType.BIT.GetDescription(), 0)

    End Sub

End Class
End Namespace
