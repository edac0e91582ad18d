' Creates the EvolucaoAlunoConsulta table from its OrmLite model in the Imagens database. Run
' gives pkEscola to the inherited MotherRun, and the ChildRun override opens a connection from
' ImagensDataConnection.DBFactory for the table creation.
Imports ServiceStack.OrmLite
Imports LorroTix.ImagensOrmModel
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2018003
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 6, 14, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.003"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Using Db = ImagensDataConnection.DBFactory.OpenDbConnection()
            ' Does nothing when the table already exists, so a repeated run makes no change. The
            ' connection is disposed when the Using block ends.
            Db.CreateTableIfNotExists(Of EvolucaoAlunoConsulta)()
        End Using
    End Sub

End Class
End Namespace
