' Adds the FaturacaoTipoProvider column to CandidaturasConfig when that table exists, passing
' Nothing, "0" and False in the same form as the other extended AddColumnIfNotExists calls.
Imports System.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025029
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 1, 12, 11, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.029"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' Databases without CandidaturasConfig are skipped, and an existing column is left
            ' alone, so the step can be rerun.
            If db.TableExists("CandidaturasConfig") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.CandidaturasConfig)(Function(x) x.FaturacaoTipoProvider, Nothing, "0", False)
            End If
        End Using
    End Sub

End Class
End Namespace
