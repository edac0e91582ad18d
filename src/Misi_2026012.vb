' Overwrites Freguesia and FreguesiaAscii with the same literal for the single row whose CodFreg
' is '130742', with Run handing off to MotherRun.
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Misi_2026012
  Inherits MisiHelper
  Implements IUpdateBD


  Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.Local
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2026.012"
  End Function

  Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2026, 7, 16, 10, 0, 0)
    End Get
  End Property

  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' This update also reaches a row that already existed, which the insert in Misi_2026011 skips.
    ' If no row matches, nothing changes.
    SQL.X(BdItem.Local, "UPDATE Freguesias_MISI SET Freguesia = 'Paços de Gaiolo', FreguesiaAscii = 'Paços de Gaiolo' WHERE CodFreg = '130742'", SQL.EmptyParam)
  End Sub

End Class
End Namespace
