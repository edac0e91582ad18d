Imports LorroTix.IdentOrmModel
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite
Imports System.Data

Namespace LorroTix
Friend Class Ident_2022013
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
      Return New Date(2022, 09, 22, 16, 00, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2022.013"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    Migrate()
  End Sub

  Sub Migrate()
    Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection

      ' Plain CreateTable, not the IfNotExists form used by other steps, so this step expects
      ' MyBrivozaResultLog to be absent when it runs.
      db.CreateTable(Of MyBrivozaResultLog)


    End Using

  End Sub
#End Region

End Class
End Namespace
