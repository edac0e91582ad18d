' Adds the AppAlunoConfiguracao table to the Ident database, following the same pattern as its
' sibling updates. Bd and CreatedOn identify the target and timestamp, Version gives the update's
' label, and Run forwards the school key to the inherited MotherRun.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024002 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 2, 2, 16, 10, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.002"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = DBFactory.OpenDbConnection
                ' CreateTableIfNotExists skips a table that already exists, so a rerun leaves the
                ' table and its rows untouched; the columns come only from the ORM model.
                db.CreateTableIfNotExists(Of IdentOrmModel.AppAlunoConfiguracao)
            End Using
        End Sub

    End Class
#End Region
End Namespace
