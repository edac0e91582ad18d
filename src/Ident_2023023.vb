' Creates the MatriculaLog table from its OrmLite model when it is absent. ChildRun does this
' directly, and Run forwards to MotherRun.
Imports LorroTix.IdentOrmModel
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite
Imports System.Data

Namespace LorroTix
Friend Class Ident_2023023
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
      Return New Date(2023, 11, 23, 16, 10, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2023.023"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection

      ' The IfNotExists form leaves an existing table untouched, so running this step again does
      ' not fail on the table. The Using block closes the connection.
      db.CreateTableIfNotExists(Of MatriculaLog)

    End Using
  End Sub
#End Region

End Class
End Namespace
