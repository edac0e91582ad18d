Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Adds the ID_SIGA column to I_IdentAluno as update step 2023.021 of the IDENT database, reporting
''' its version and creation timestamp through IUpdateBD. Run hands the school key to the inherited
''' MotherRun, and the overridden ChildRun creates the column with CriaCampo, passing Nothing as the
''' final argument.
''' </summary>
Friend Class Ident_2023021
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
      Return New Date(2023, 09, 27, 18, 0, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2023.021"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' Text up to 100 characters on I_IdentAluno, beside ID_E360 from step 2023.020, which holds
    ' 50.
    CriaCampo("ID_SIGA", "I_IdentAluno", BDs.DataType.VARCHAR_100, Nothing)
  End Sub
#End Region

End Class
End Namespace
