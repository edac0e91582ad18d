' Adds one BIT column, MediaBloqueada, to the secondary qualifications table by calling CriaCampo
' from Migrate. ChildRun calls Migrate, and Run forwards to MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2022009
  Inherits IdentHelper
  Implements IUpdateBD

#Region "Script BD"

  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.IDENT
    End Get
  End Property

  ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2022, 08, 30, 16, 00, 00)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2022.009"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    Migrate()
  End Sub

  Sub Migrate()

    ' Nothing is passed as the last argument, as in the other CriaCampo calls of these steps.
    CriaCampo("MediaBloqueada", "D_HabilitacoesSecundario", BDs.DataType.BIT, Nothing)


  End Sub
#End Region

End Class
End Namespace
