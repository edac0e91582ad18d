' Adds a column, taken from the IsIntercalar property of the EvbelixAvaliacaoDescritivaAluno
' model, to the InovarAlunos database as a registered update step. Run hands the school key to the
' inherited MotherRun, and the ChildRun override holds the schema change itself.
Imports LorroTix.OrmLiteUtils
Imports ServiceStack.OrmLite

Namespace LorroTix
''' <summary>
'''Create new column IsIntercalar on EvbelixAvaliacaoDescritivaAluno
''' </summary>
Friend Class Regular_2012362
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.InovarAlunos
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.362"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 12, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The Using block closes the connection even if adding the column throws, so each run
        ' leaves no connection open.
        Using db = AlunosDataConnection.DBFactory.OpenDbConnection()
            db.AddColumnIfNotExists(Of AlunosOrmModel.EvbelixAvaliacaoDescritivaAluno)(Function(m) m.IsIntercalar, Nothing, "", True)
        End Using


    End Sub

End Class
End Namespace
