' Adds an INT column FK_Ficheiro to the DocumentosSumarios table of the Imagens database. Run
' passes pkEscola to the inherited MotherRun, and the ChildRun override makes the single CriaCampo
' call with no fourth argument.
Imports InovarMais
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Imagens_2020006
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 4, 6, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.006"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        CriaCampo("FK_Ficheiro", "DocumentosSumarios", "INT")
    End Sub

End Class
End Namespace
