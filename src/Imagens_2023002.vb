' Adds an INT column FK_TipoCategoriaDocumento to the DocumentosPessoal table of the Imagens
' database. Run passes pkEscola to the inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2023002
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 11, 06, 12, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.002"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The column is added only when VerificaExisteTabela finds DocumentosPessoal. This step
        ' never creates that table, so when it is absent the step ends without a change.
        If VerificaExisteTabela("DocumentosPessoal") Then
            CriaCampo("FK_TipoCategoriaDocumento", "DocumentosPessoal", BDs.DataType.INT, 0)
        End If
    End Sub
End Class
End Namespace
