' Creates D_HabilitacoesLog from the HabilitacoesLog model, then widens its two JSON columns to
' VARCHAR(MAX).
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025020
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 8, 21, 10, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.020"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' All three statements run only when the table is missing, so the ALTERs are never
            ' repeated on an existing table.
            If db.TableExists("D_HabilitacoesLog") = False Then
                db.CreateTable(Of IdentOrmModel.HabilitacoesLog)()
                ' The ALTERs must follow CreateTable; they replace whatever column type the
                ' model's definition produced for these two text fields.
                db.ExecuteSql("ALTER TABLE D_HabilitacoesLog ALTER COLUMN HabilitacaoJSON VARCHAR(MAX)")
                db.ExecuteSql("ALTER TABLE D_HabilitacoesLog ALTER COLUMN DisciplinasJSON VARCHAR(MAX)")
            End If
        End Using
    End Sub

End Class
End Namespace
