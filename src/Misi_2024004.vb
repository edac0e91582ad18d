' Adds UFCD 10759 as one inovarMais update step. Run forwards to the inherited MotherRun, and
' ChildRun holds the one CriaUFCD call. Version and CreatedOn identify the step.
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Misi_2024004
  Inherits MisiHelper
  Implements IUpdateBD

  Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return InovarMais.Core.Shared.BdItem.inovarMais
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2024.004"
  End Function

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2024, 7, 15, 10, 55, 0)
    End Get
  End Property

  Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' Unlike the steps that pass empty strings, this call fills all four text arguments between
    ' the 25 and the trailing 4.
    CriaUFCD("10759", "Teletrabalho", 25, "346035", "346", "Secretariado e Trabalho Administrativo", "Técnico/a Administrativo/a", 4)
  End Sub
End Class
End Namespace
