' Creates RelatorioEstatisticoTurma from its model and widens the Dados column to VARCHAR(MAX);
' Run forwards the school key to the base MotherRun.
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025023
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 9, 5, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.023"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' Creation and the ALTER happen together only on the first run; if the table already
            ' exists, Dados keeps whatever type it has.
            If db.TableExists("RelatorioEstatisticoTurma") = False Then
                db.CreateTable(Of IdentOrmModel.RelatorioEstatisticoTurma)()
                db.ExecuteSql("ALTER TABLE RelatorioEstatisticoTurma ALTER COLUMN Dados VARCHAR(MAX)")
            End If
        End Using
    End Sub

End Class
End Namespace
