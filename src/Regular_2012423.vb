' Update 2012.423 for the Regular database, identified to IUpdateBD by its version string and
' creation time. Run passes the school key to the inherited MotherRun; ChildRun uses OrmLite on a
' connection from AlunosDataConnection to create the CursoAreaEducacaoFormacaoArtistico table if
' it does not exist.
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Regular_2012423
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.423"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' The hour argument evaluates to 9.
            Return New Date(2022, 06, 21, 19 - 10, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Using conAlunos = AlunosDataConnection.DBFactory.OpenDbConnection()
            conAlunos.CreateTableIfNotExists(Of AlunosOrmModel.CursoAreaEducacaoFormacaoArtistico)()
        End Using

    End Sub


End Class

End Namespace
