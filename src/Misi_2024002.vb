' Adds UFCD 9899 as one update step for the inovarMais database. Bd names the target database, and
' Version and CreatedOn identify the step.
Namespace LorroTix
Friend Class Misi_2024002
  Inherits MisiHelper
  Implements IUpdateBD

  Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return InovarMais.Core.Shared.BdItem.inovarMais
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2024.002"
  End Function

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2024, 5, 7, 15, 0, 0)
    End Get
  End Property

  Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    ' Run does nothing itself and hands pkEscola to the inherited MotherRun. The step's own work
    ' sits in the ChildRun override, which does not use pkEscola.
    MotherRun(pkEscola)
  End Sub

  Public Overrides Sub ChildRun(pkEscola As Integer)
    CriaUFCD("9899", "Primeiros socorros psicológicos", 25, "", "", "", "", 4)
  End Sub
End Class
End Namespace
