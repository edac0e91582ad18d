' Adds the RTP_Publicado, PEI_Publicado and PIT_Publicado columns to DL54_Processo, each defined
' by the matching property of the DL54_Processo model.
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025022
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 9, 4, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.022"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()

            ' The table check lets databases without DL54_Processo pass through unchanged. Each
            ' column is added on its own and only when missing, so the order of the three calls
            ' does not matter and reruns are harmless.
            If db.TableExists("DL54_Processo") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.DL54_Processo)(Function(x) x.RTP_Publicado)
                db.AddColumnIfNotExists(Of IdentOrmModel.DL54_Processo)(Function(x) x.PEI_Publicado)
                db.AddColumnIfNotExists(Of IdentOrmModel.DL54_Processo)(Function(x) x.PIT_Publicado)
            End If

        End Using
    End Sub

End Class
End Namespace
