' Adds DeletedBy and DeletedOn columns to the five rescheduling and extra-class tables, each only
' where it is missing. All the calls share one connection from IdentDataConnection.DBFactory. Run
' passes control to the inherited MotherRun. No table is created here, only columns, and no
' TableExists check comes before these calls.
Imports LorroTix.IdentOrmModel
Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports System.Linq.Expressions
Imports System.Data.SqlClient

Namespace LorroTix
Class Ident_2024017
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 12, 30, 13, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.017"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' Every call passes the same arguments (no default value and True as the last
            ' argument), so all ten columns are added the same way. They differ only in the model
            ' type and the selected property.
            c.AddColumnIfNotExists(Of PedidoReagendamento)(Function(x) x.DeletedBy, Nothing, "", True)
            c.AddColumnIfNotExists(Of PedidoReagendamento)(Function(x) x.DeletedOn, Nothing, "", True)
            c.AddColumnIfNotExists(Of PedidoReagendamentoDestino)(Function(x) x.DeletedBy, Nothing, "", True)
            c.AddColumnIfNotExists(Of PedidoReagendamentoDestino)(Function(x) x.DeletedOn, Nothing, "", True)
            c.AddColumnIfNotExists(Of PedidoReagendamentoOrigem)(Function(x) x.DeletedBy, Nothing, "", True)
            c.AddColumnIfNotExists(Of PedidoReagendamentoOrigem)(Function(x) x.DeletedOn, Nothing, "", True)

            ' The extra-class tables come after the three rescheduling tables. Each call checks
            ' its own column, so a column already present is skipped while the rest are still
            ' added.
            c.AddColumnIfNotExists(Of PedidoAulaExtraServico)(Function(x) x.DeletedBy, Nothing, "", True)
            c.AddColumnIfNotExists(Of PedidoAulaExtraServico)(Function(x) x.DeletedOn, Nothing, "", True)

            c.AddColumnIfNotExists(Of PedidoAulaExtra)(Function(x) x.DeletedBy, Nothing, "", True)
            c.AddColumnIfNotExists(Of PedidoAulaExtra)(Function(x) x.DeletedOn, Nothing, "", True)
        End Using
    End Sub
End Class
End Namespace
