' Adds the GrupoApoio and IdAtividadeProf columns to the table of the PedidoJustificaoFaltas_Falta
' model, each defined by the matching model property.
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025024
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 9, 12, 17, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.024"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' No table-existence check comes before these calls, so the table is expected to
            ' exist; each column is added only when absent, so reruns are harmless.
            db.AddColumnIfNotExists(Of IdentOrmModel.PedidoJustificaoFaltas_Falta)(Function(x) x.GrupoApoio)
            db.AddColumnIfNotExists(Of IdentOrmModel.PedidoJustificaoFaltas_Falta)(Function(x) x.IdAtividadeProf)
        End Using
    End Sub

End Class
End Namespace
