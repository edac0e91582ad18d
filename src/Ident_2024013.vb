' Creates the TmpAuxilioEmailEncarregadoEducacao table in the Ident database from its ORM model.
' It follows the same update pattern, where Bd, CreatedOn and Version identify the update and Run
' forwards the school key to MotherRun.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024013 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 10, 28, 13, 50, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.013"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = DBFactory.OpenDbConnection
                ' The call does nothing when the table is already there, so a rerun keeps any rows
                ' it holds.
                db.CreateTableIfNotExists(Of IdentOrmModel.TmpAuxilioEmailEncarregadoEducacao)
            End Using
        End Sub

    End Class
#End Region
End Namespace
