' Creates the MensagensChat table from its IdentOrmModel definition if it is not yet in the own
' database. The connection comes from IdentDataConnection.DBFactory and is disposed by the Using
' block. Run passes control to the inherited MotherRun.
Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports LorroTix.IdentOrmModel
Imports System.Linq.Expressions
Imports System.Data.SqlClient
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2023012
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 8, 31, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.012"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' Running the step again on a database that already has this table makes no change.
            c.CreateTableIfNotExists(Of MensagensChat)()
        End Using
    End Sub
End Class
End Namespace
