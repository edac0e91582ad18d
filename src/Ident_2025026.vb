' Adds the IdMotivoJustificacao column, defined by the model property, to
' AtividadeExtraAlunoFalta, but only on databases that already have that table.
Imports System.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025026
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 10, 15, 11, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.026"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' The TableExists guard passes over databases that lack the table, and the IfNotExists
            ' call means a repeated run leaves the column as it is.
            If db.TableExists("AtividadeExtraAlunoFalta") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.AtividadeExtraAlunoFalta)(Function(x) x.IdMotivoJustificacao)
            End If
        End Using
    End Sub

End Class
End Namespace
