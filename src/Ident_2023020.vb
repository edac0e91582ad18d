Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Adds the ID_E360 column to I_IdentAluno as update step 2023.020 of the IDENT database, with its
''' creation timestamp exposed through the IUpdateBD contract. Run forwards the school key to the
''' inherited MotherRun, and the overridden ChildRun calls CriaCampo with the column name, table,
''' data type and Nothing.
''' </summary>
Friend Class Ident_2023020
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
      Return New Date(2023, 9, 11, 18, 0, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2023.020"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' Text up to 50 characters on I_IdentAluno; step 2023.021 adds ID_SIGA to the same table.
    CriaCampo("ID_E360", "I_IdentAluno", BDs.DataType.VARCHAR_50, Nothing)
  End Sub
#End Region

End Class
End Namespace
