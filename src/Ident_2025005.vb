' Creates the table for the DL54_Configuracoes model on the MSSQL database when it does not exist
' yet. Run forwards the school key to the base MotherRun, and ChildRun does its work without using
' that key.
Imports ServiceStack.OrmLite

Namespace LorroTix
    Friend Class Ident_2025005
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.MSSQL
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2025, 1, 17, 23, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.005"
        End Function

        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db As IDbConnection = DBFactory.OpenDbConnection()
                ' The IfNotExists check means a repeated run leaves an existing table and its data
                ' as they are.
                db.CreateTableIfNotExists(Of IdentOrmModel.DL54_Configuracoes)()
            End Using
        End Sub

    End Class
End Namespace
