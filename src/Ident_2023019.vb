' Adds the DataValidacao column to DL54_ProcessoMedidas when it is missing, using one connection
' opened in ChildRun.
Imports LorroTix.IdentOrmModel
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite
Imports System.Data

Namespace LorroTix
Friend Class Ident_2023019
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
      Return New Date(2023, 9, 7, 18, 0, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2023.019"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)

    ' Any exception, whether from opening the connection or from adding the column, is caught and
    ' discarded. ChildRun therefore returns normally whatever fails.
    Try
      Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
        db.AddColumnIfNotExists(Of DL54_ProcessoMedidas)(Function(x) x.DataValidacao, Nothing, "", True)

      End Using

    Catch ex As Exception

    End Try

  End Sub
#End Region

End Class
End Namespace
