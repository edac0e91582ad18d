' Creates three tables for the AtasOutras OrmLite models in the Ident database, each only if it is
' missing. All three are created on one connection that Using disposes.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021007
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Using db = IdentDataConnection.DBFactory.OpenDbConnection

            ' The tables are created in the order Ata, Estrutura, OutrosElementos. Each call skips
            ' a table that already exists, so a run that stopped partway creates only the missing
            ' ones on the next try.
            db.CreateTableIfNotExists(Of LorroTix.IdentOrmModel.AtasOutras_Ata)
            db.CreateTableIfNotExists(Of LorroTix.IdentOrmModel.AtasOutras_Estrutura)
            db.CreateTableIfNotExists(Of LorroTix.IdentOrmModel.AtasOutras_OutrosElementos)

        End Using
    End Sub


    Public Overrides Function Version() As String
        Return "2021.007"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 4, 13, 12, 00, 00)
        End Get
    End Property

End Class
End Namespace
