' Adds UFCD 10393 as one inovarMais update step. Bd, Version and CreatedOn describe the step, and
' Run passes control to the inherited MotherRun. ChildRun holds the step's single CriaUFCD call.
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Misi_2024003
  Inherits MisiHelper
  Implements IUpdateBD

  Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return InovarMais.Core.Shared.BdItem.inovarMais
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2024.003"
  End Function

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2024, 5, 9, 10, 55, 0)
    End Get
  End Property

  Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' The four text arguments after the 25 are empty strings here, as in step 2024.002.
    CriaUFCD("10393", "Língua gestual", 25, "", "", "", "", 4)
  End Sub
End Class
End Namespace
