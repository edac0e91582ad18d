' Adds the ImprimeDataRelatorios column to D_Configuracoes through the inherited CriaCampo,
' passing BIT NULL as its SQL type and "1" as the last value; Run hands the school id to
' MotherRun, and Version, Bd and CreatedOn describe the step.
Imports InovarMais.Core.Shared

Namespace LorroTix
  Friend Class Gallerex_2009131
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

      CriaCampo("ImprimeDataRelatorios", "D_Configuracoes", "BIT NULL", "1")

    End Sub

    Public Overrides Function Version() As String
      Return "2009.131"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Gallerex
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2013, 10, 10, 17, 20, 0)
      End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

      MotherRun(pkEscola)

    End Sub
  End Class
End Namespace
