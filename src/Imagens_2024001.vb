' Adds a BIT column SinalizacaoRGPD, with 0 as fourth argument, to the DocumentosPessoal table of
' the Imagens database. Run passes pkEscola to the inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2024001
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 1, 17, 11, 55, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.001"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        'CreateTable DocumentosPessoal(Pk, FK_Pessoal, FK_TipoCategoriaDocumento, Documento, NomeFicheiro, TamanhomFicheiro)
        If VerificaExisteTabela("DocumentosPessoal") Then
            ' Reached only when VerificaExisteTabela finds DocumentosPessoal. Nothing in this step
            ' creates the table, so without it nothing happens.
            CriaCampo("SinalizacaoRGPD", "DocumentosPessoal", BDs.DataType.BIT, 0)
        End If
    End Sub

End Class
End Namespace
