' Creates the table for the AnexoComunicacaoSupervisorExterna OrmLite model in the Imagens
' database. Run defers to the inherited MotherRun, and the ChildRun override opens a connection
' from ImagensDataConnection.DBFactory for the single table creation.
Imports SubSonic
Imports LorroTix.ImagensOrmModel
Imports ServiceStack.OrmLite
Imports InovarMais
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Imagens_2017001
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 3, 9, 10, 12, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Using Db = ImagensDataConnection.DBFactory.OpenDbConnection()
            ' CreateTableIfNotExists leaves an existing table untouched, so running this step
            ' again makes no change. The Using block disposes the connection.
            Db.CreateTableIfNotExists(Of AnexoComunicacaoSupervisorExterna)()
        End Using
    End Sub

    Public Overrides Function Version() As String
        Return "2017.001"
    End Function
End Class
End Namespace
