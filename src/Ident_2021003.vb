' Creates the table for the AtasMomento OrmLite model in the Ident database if it is missing,
' letting the model class define its columns. Run forwards to MotherRun.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021003
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Using db = IdentDataConnection.DBFactory.OpenDbConnection

            ' CreateTableIfNotExists leaves an existing table as it is, so a rerun doesn't fail.
            ' Later changes to the model are not applied to a table that already exists.
            db.CreateTableIfNotExists(Of LorroTix.IdentOrmModel.AtasMomento)()

        End Using
    End Sub


    Public Overrides Function Version() As String
        Return "2021.003"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 2, 16, 15, 35, 00)
        End Get
    End Property

End Class
End Namespace
