' Adds UFCD 7538 as one inovarMais update step. Run hands pkEscola to the inherited MotherRun, and
' ChildRun makes the single CriaUFCD call.
Namespace LorroTix
Friend Class Misi_2024007
  Inherits MisiHelper
  Implements IUpdateBD

  Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return InovarMais.Core.Shared.BdItem.inovarMais
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2024.007"
  End Function

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2024, 9, 4, 10, 55, 0)
    End Get
  End Property

  Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' The text arguments are filled in, and the last argument is 2 where the neighbouring steps
    ' pass 4.
    CriaUFCD("7538", "Manutenção industrial", 25, "521057", "521", "Metalurgia e Metalomecânica", "Electromecânico/a de Manutenção Industrial", 2)
  End Sub
End Class
End Namespace
