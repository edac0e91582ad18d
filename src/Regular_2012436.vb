' Creates the table mapped by AlunosOrmModel.RepositorioAvaliacao through ServiceStack OrmLite.
' The connection comes from AlunosDataConnection.DBFactory rather than from a BdItem-based helper.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
    Friend Class Regular_2012436
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Galmelio
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.436"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2023, 4, 11, 14, 37, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The Using block disposes the connection even when table creation throws. The table's
            ' shape comes wholly from the RepositorioAvaliacao class, and an existing table is
            ' left as it is.
            Using cnx As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection() 'verifica se já existe uma tabela antes de criar
                cnx.CreateTableIfNotExists(Of AlunosOrmModel.RepositorioAvaliacao)()
            End Using

        End Sub
    End Class
End Namespace
