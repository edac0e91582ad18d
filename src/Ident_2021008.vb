' Creates the table for the EmailAssinatura OrmLite model in the Ident database if it is absent,
' with Run forwarding to MotherRun.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021008
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Using db = IdentDataConnection.DBFactory.OpenDbConnection

            ' The model class alone defines the columns. An existing table is left unchanged, so a
            ' rerun adds nothing.
            db.CreateTableIfNotExists(Of LorroTix.IdentOrmModel.EmailAssinatura)

        End Using
    End Sub


    Public Overrides Function Version() As String
        Return "2021.008"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 4, 14, 16, 00, 00)
        End Get
    End Property

End Class
End Namespace
