' Makes sure the Ident database has the table for the OrmLite model HabSecundarioDistribuicacao,
' opening one connection in ChildRun and creating the table only when it is missing.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel

Namespace LorroTix

Friend Class Ident_2024016
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 12, 12, 13, 00, 00)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.016"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' An existing table, with its rows, is left as is, so the step can run again without
            ' error.
            db.CreateTableIfNotExists(Of HabSecundarioDistribuicacao)()
        End Using
    End Sub
End Class
End Namespace
