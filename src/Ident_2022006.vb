' Adds certificate and diploma link columns, both VARCHAR_4000, to three qualification tables
' through CriaCampo. ChildRun calls Migrate, and Run forwards to MotherRun in the base class.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2022006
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
      Return New Date(2022, 06, 07, 12, 00, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2022.006"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    Migrate()
  End Sub

  Sub Migrate()
    Dim tabs As String() = {"D_Habilitacoes3CicloCEF",
                            "D_Habilitacoes3Ciclo",
                            "D_HabilitacoesSecundario"}

    ' Each table in the list gets both columns, so another table needs only a new entry in the
    ' array.
    For Each item As String In tabs
      CriaCampo("LinkCertificado", item, BDs.DataType.VARCHAR_4000, Nothing)
      CriaCampo("LinkDiploma", item, BDs.DataType.VARCHAR_4000, Nothing)
    Next
  End Sub

#End Region

End Class
End Namespace
