' Adds the Roles column to ApiUserSession when that table exists. It opens its own connection, and
' Run only forwards the school key to the base MotherRun.
Imports ServiceStack.OrmLite

Namespace LorroTix
    Friend Class Ident_2025018
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.MSSQL
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2025, 7, 22, 15, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.018"
        End Function

        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db As IDbConnection = DBFactory.OpenDbConnection()

                ' Skipping when the table is missing avoids altering a table this database does
                ' not have; AddColumnIfNotExists then adds Roles only if it is absent, so reruns
                ' change nothing.
                If db.TableExists("ApiUserSession") Then
                    db.AddColumnIfNotExists(Of IdentOrmModel.ApiUserSession)(Function(x) x.Roles)
                End If

            End Using
        End Sub
    End Class
End Namespace
