' Adds the FK_RelacaoNecessidadeProduto column to M_MovimentoEncargoProdutoArmazem through the
' inherited CriaCampo, passing INT NULL as its SQL type and "0" as the last value; Run hands the
' school id to MotherRun, and Version, Bd and CreatedOn describe the step.
Imports InovarMais.Core.Shared

Namespace LorroTix
  Friend Class Gallerex_2009135
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

      ' #58976: Relacionar o aprovisionamento com os requisitados encargos
      CriaCampo("FK_RelacaoNecessidadeProduto", "M_MovimentoEncargoProdutoArmazem", "INT NULL", "0")

    End Sub

    Public Overrides Function Version() As String
      Return "2009.135"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Gallerex
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2014, 4, 4, 9, 40, 0)
      End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

      MotherRun(pkEscola)

    End Sub

  End Class
End Namespace
