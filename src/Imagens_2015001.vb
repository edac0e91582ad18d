' Adds two columns to the FicheirosEquipaPedagogicaActas table of the Imagens database as one
' update step. Bd names that database, and CreatedOn and Version tag the step. Run passes pkEscola
' to the inherited MotherRun, and ChildRun holds the two CriaCampo calls.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2015001
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 12, 14, 11, 55, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        CriaCampo("Descricao", "FicheirosEquipaPedagogicaActas", "VARCHAR(5000)")
        CriaCampo("Numero", "FicheirosEquipaPedagogicaActas", "INT")
    End Sub

    Public Overrides Function Version() As String
        Return "2015.001"
    End Function
End Class
End Namespace
