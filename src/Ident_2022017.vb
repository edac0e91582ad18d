' Makes sure the SendedStudent and ReceivedStudent tables exist, then widens several of their text
' columns to VARCHAR(MAX). It also widens one column of D_PercursoEscolarAluno, using raw ALTER
' TABLE statements on a single connection.
Imports LorroTix.IdentOrmModel
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite
Imports System.Data

Namespace LorroTix
Friend Class Ident_2022017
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
      Return New Date(2022, 11, 24, 12, 00, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2022.017"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    Migrate()
  End Sub

  Sub Migrate()
    Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
      ' Both tables are created first so the ALTER statements below can find them. On a table that
      ' already exists, CreateTableIfNotExists does nothing.
      db.CreateTableIfNotExists(Of SendedStudent)
      db.CreateTableIfNotExists(Of ReceivedStudent)


      ' Changes ReceivedStudent
      db.ExecuteSql("ALTER TABLE ReceivedStudent ALTER COLUMN Identificacao VARCHAR(MAX)")
      db.ExecuteSql("ALTER TABLE ReceivedStudent ALTER COLUMN Percurso VARCHAR(MAX)")
      db.ExecuteSql("ALTER TABLE ReceivedStudent ALTER COLUMN Habilitacoes VARCHAR(MAX)")
      db.ExecuteSql("ALTER TABLE ReceivedStudent ALTER COLUMN Matricula VARCHAR(MAX)")


      ' Changes SendedStudent
      db.ExecuteSql("ALTER TABLE SendedStudent ALTER COLUMN Percurso VARCHAR(MAX)")
      db.ExecuteSql("ALTER TABLE SendedStudent ALTER COLUMN Habilitacoes VARCHAR(MAX)")
      db.ExecuteSql("ALTER TABLE SendedStudent ALTER COLUMN Matricula VARCHAR(MAX)")
      db.ExecuteSql("ALTER TABLE SendedStudent ALTER COLUMN Error VARCHAR(MAX)")


      ' D_PercursoEscolarAluno is not created here, so this statement needs the table to exist
      ' already. If it throws, the error leaves the Using block and the connection is still
      ' disposed.
      db.ExecuteSql("ALTER TABLE D_PercursoEscolarAluno ALTER COLUMN GrelhaNotasExterna VARCHAR(MAX)")

    End Using
  End Sub
#End Region

End Class
End Namespace
