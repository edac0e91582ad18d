' Adds the NumMinutosEscritaSumario, NumMinutosEscritaAntecipadaSumario, NumMinutosEditaSumario
' and NumMinutosMarcacaoFaltas columns to AtividadeExtraConfigGeral when that table exists. Run
' forwards the school key to the base MotherRun.
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025025
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 9, 29, 10, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.025"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' Without the table the step does nothing. With it, each column is added only if
            ' missing, so a rerun or a partial earlier run ends with all four present.
            If db.TableExists("AtividadeExtraConfigGeral") Then
                ' Each of the four calls passes Nothing, the string "0" and False after the column
                ' selector, unlike the plain one-argument calls in the other steps.
                db.AddColumnIfNotExists(Of IdentOrmModel.AtividadeExtraConfigGeral)(Function(x) x.NumMinutosEscritaSumario, Nothing, "0", False)
                db.AddColumnIfNotExists(Of IdentOrmModel.AtividadeExtraConfigGeral)(Function(x) x.NumMinutosEscritaAntecipadaSumario, Nothing, "0", False)
                db.AddColumnIfNotExists(Of IdentOrmModel.AtividadeExtraConfigGeral)(Function(x) x.NumMinutosEditaSumario, Nothing, "0", False)
                db.AddColumnIfNotExists(Of IdentOrmModel.AtividadeExtraConfigGeral)(Function(x) x.NumMinutosMarcacaoFaltas, Nothing, "0", False)
            End If
            
        End Using
    End Sub

End Class
End Namespace
