' Creates the RequestAccessToken table from its IdentOrmModel definition when it does not yet
' exist in the own database. Run passes control to the inherited MotherRun. ChildRun opens a
' connection from IdentDataConnection.DBFactory, makes the single create call and disposes the
' connection when the Using block ends.
Imports LorroTix.IdentOrmModel
Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports System.Linq.Expressions
Imports System.Data.SqlClient
Imports i9.DomeinModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2023010
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 8, 31, 10, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.010"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' An existing table is left as it is, so columns added to the model later are not
            ' added by this call.
            c.CreateTableIfNotExists(Of RequestAccessToken)()
        End Using

    End Sub
End Class
End Namespace
