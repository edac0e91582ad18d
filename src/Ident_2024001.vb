' Registers a schema update for the Ident database. Run forwards the school key to the inherited
' MotherRun, and the ChildRun override does the schema work. ChildRun creates the TMLAutorizacao
' and TMLRequisicao tables from their ORM models when they are missing, then widens two JSON
' columns of TMLRequisicao.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024001 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 1, 17, 16, 10, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.001"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = DBFactory.OpenDbConnection
                db.CreateTableIfNotExists(Of IdentOrmModel.TMLAutorizacao)
                db.CreateTableIfNotExists(Of IdentOrmModel.TMLRequisicao)
                ' The ALTERs come after table creation so the columns exist. Widening to
                ' VARCHAR(MAX) lifts whatever length the model gave them, and repeating it on a
                ' later run changes nothing.
                Dim sql = "ALTER TABLE TMLRequisicao ALTER COLUMN EnvioJson VARCHAR(MAX);" &
                    "ALTER TABLE TMLRequisicao ALTER COLUMN RespostaJson VARCHAR(MAX);"
                db.ExecuteSql(sql)
            End Using
        End Sub

    End Class
#End Region
End Namespace
