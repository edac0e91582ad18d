' Creates the D_LogSIGAUnicard table directly in ChildRun, with no separate Migrate method. The
' table holds a type, an access time, a success flag, and text fields for an error and a file.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2022014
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
      Return New Date(2022, 10, 05, 14, 15, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2022.014"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' Each column name maps to its type, and CriaTabela receives the map with an empty last
    ' argument, as in Ident_2022012.
    Dim campos As New Dictionary(Of String, BDs.DataType)

    campos("Tipo") = BDs.DataType.VARCHAR_50
    campos("DataAcesso") = BDs.DataType.DATETIME
    campos("PedidoComSucesso") = BDs.DataType.BIT
    campos("Erro") = BDs.DataType.TEXT
    campos("Ficheiro") = BDs.DataType.TEXT

    CriaTabela("D_LogSIGAUnicard", campos, "")
  End Sub
#End Region

End Class
End Namespace
