' Creates five tables for rescheduling requests and extra-class requests from their IdentOrmModel
' definitions, each only if it is absent. All five use one connection from
' IdentDataConnection.DBFactory, which the Using block disposes. Run passes control to the
' inherited MotherRun.
Imports LorroTix.IdentOrmModel
Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports System.Linq.Expressions
Imports System.Data.SqlClient
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2023016
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 8, 31, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.016"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' Each call checks only its own table, so a database that already has some of the five
            ' still gets the missing ones.
            c.CreateTableIfNotExists(Of PedidoReagendamento)()
            c.CreateTableIfNotExists(Of PedidoReagendamentoOrigem)()
            c.CreateTableIfNotExists(Of PedidoReagendamentoDestino)()
            c.CreateTableIfNotExists(Of PedidoAulaExtra)()
            c.CreateTableIfNotExists(Of PedidoAulaExtraServico)()
        End Using
    End Sub
End Class
End Namespace
