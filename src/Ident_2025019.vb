' Adds the MinInscricoes and MaxInscricoes columns to AtividadeExtraPercurso, with each column
' definition taken from the matching IdentOrmModel.AtividadeExtraPercurso property.
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025019
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 8, 5, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.019"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' Both additions are skipped on databases without the table. Each is also skipped on
            ' its own when its column already exists, so a partial earlier run gets completed.
            If db.TableExists("AtividadeExtraPercurso") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.AtividadeExtraPercurso)(Function(x) x.MinInscricoes)
                db.AddColumnIfNotExists(Of IdentOrmModel.AtividadeExtraPercurso)(Function(x) x.MaxInscricoes)
            End If
        End Using
    End Sub

End Class
End Namespace
