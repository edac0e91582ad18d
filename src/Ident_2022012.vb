' Creates table D_EscalaoAseExtra with a VARCHAR_50 Escalao column and a BIT Ativo column, passed
' to CriaTabela as a map from column name to type.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2022012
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
      Return New Date(2022, 09, 19, 15, 50, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2022.012"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    Migrate()
  End Sub

  Sub Migrate()
    ' Keys are column names and values are their types. Because entries are set by index, a
    ' repeated name would replace the earlier type.
    Dim campos As New Dictionary(Of String, BDs.DataType)

    campos("Escalao") = BDs.DataType.VARCHAR_50
    campos("Ativo") = BDs.DataType.BIT

    CriaTabela("D_EscalaoAseExtra", campos, "")

  End Sub
#End Region

End Class
End Namespace
