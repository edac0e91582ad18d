' Schema step for the Regular target that creates two tables mapped from the AlunosOrmModel types.
' Run forwards the school key to MotherRun; ChildRun does the table work over its own connection.
Imports LorroTix.AlunosOrmModel
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports ServiceStack.OrmLite
Imports SubSonic

Namespace LorroTix
Class Regular_2012496 : Inherits RegularHelper : Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 7, 17, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.496"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The Using block closes the factory connection even if a table creation throws.
        Using db As System.Data.IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
            ' CreateTableIfNotExists leaves an existing table untouched, so running this step
            ' again adds nothing.
            db.CreateTableIfNotExists(Of AlunosOrmModel.ConfMsgAniversario)()
            db.CreateTableIfNotExists(Of AlunosOrmModel.EmailAniversarioAluno)()
        End Using
    End Sub

End Class
End Namespace
