' Schema update with version string 2026.010 that creates the table for the
' CandidaturasConfigAnosBloqueados OrmLite model. Bd is set to DeGlobal, and Run hands off to the
' base class's MotherRun.
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2026010
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.DeGlobal
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.010"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 07, 14, 10, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' CreateTableIfNotExists leaves an existing table untouched, so running this update
            ' again changes nothing, and the Using block closes the connection afterwards.
            db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasConfigAnosBloqueados)()
        End Using
    End Sub
End Class
End Namespace
