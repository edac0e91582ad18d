' Adds the IdAtividadeExtra column to the table of the PedidoJustificaoFaltas_Falta model; Run
' forwards the school key to the base MotherRun, and ChildRun ignores it.
Imports System.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025027
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 10, 23, 11, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.027"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' There is no TableExists check here, so the table is assumed present; the column is
            ' added only when missing, so reruns change nothing.
            db.AddColumnIfNotExists(Of IdentOrmModel.PedidoJustificaoFaltas_Falta)(Function(x) x.IdAtividadeExtra)
        End Using
    End Sub

End Class
End Namespace
