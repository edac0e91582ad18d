' Adds the Observacoes column to the table of the EmprestimoRecursos model; Run forwards the
' school key to the base MotherRun.
Imports ServiceStack.OrmLite

Namespace LorroTix
    Friend Class Ident_2025021
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.MSSQL
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2025, 8, 29, 16, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.021"
        End Function

        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db As IDbConnection = DBFactory.OpenDbConnection()

                ' There is no TableExists guard here, so this step relies on the table already
                ' being there; AddColumnIfNotExists keeps reruns from failing on a column that is
                ' already present.
                db.AddColumnIfNotExists(Of IdentOrmModel.EmprestimoRecursos)(Function(x) x.Observacoes)

            End Using
        End Sub
    End Class
End Namespace
