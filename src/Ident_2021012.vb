' Creates the table for the ParametroMega OrmLite model in the Ident database if it isn't there,
' using a connection from IdentDataConnection.DBFactory.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021012
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Using disposes the connection after the single CreateTableIfNotExists call. An existing
        ' table is kept as it is, so a rerun is a no-op.
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            db.CreateTableIfNotExists(Of ParametroMega)()
        End Using

    End Sub


    Public Overrides Function Version() As String
        Return "2021.012"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 7, 6, 12, 50, 00)
        End Get
    End Property

End Class
End Namespace
