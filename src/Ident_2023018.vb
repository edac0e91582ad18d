Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Adds an IdAgrupador column to the D_Mensagens table as an update step for the IDENT database,
''' identified through IUpdateBD by version 2023.018 and a fixed creation timestamp. Run passes the
''' school key to the inherited MotherRun, while the overridden ChildRun makes the column through
''' CriaCampo, giving Nothing as its last argument.
''' </summary>
Friend Class Ident_2023018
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
      Return New Date(2023, 8, 31, 18, 0, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2023.018"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' IdAgrupador is text up to 255 characters, so values stored here are strings, not numeric
    ' keys.
    CriaCampo("IdAgrupador", "D_Mensagens", BDs.DataType.VARCHAR_255, Nothing)
  End Sub
#End Region

End Class
End Namespace
