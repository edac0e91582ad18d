' Updates the Alunos database by creating the AcompanhanteSaida table from its ORM model if the
' table does not exist yet. Run passes the school key to the inherited MotherRun, and ChildRun
' opens its own connection and disposes it once the create call finishes.
Imports ServiceStack.OrmLite

Namespace LorroTix

    Class Regular_2012351

        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Alunos
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 7, 2, 17, 55, 55)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.351"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = AlunosDataConnection.DBFactory.OpenDbConnection()
                db.CreateTableIfNotExists(Of AlunosOrmModel.AcompanhanteSaida)()
            End Using
        End Sub
    End Class

End Namespace
