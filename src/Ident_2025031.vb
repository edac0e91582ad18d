' Creates the eight tables behind the Recurso, Requisicao, RequisicaoRecurso, PropriedadesRecurso,
' RequisicaoAprovacao and GestaoRecursos models, each only if missing. All of them use one
' connection opened by ChildRun, and Run forwards the school key to the base MotherRun.
Imports System.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025031
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 3, 19, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.031"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' The tables are created one by one with no transaction, so a failure partway leaves
            ' the earlier tables in place. Because each call checks for existence first, a rerun
            ' completes the rest without touching them.
            db.CreateTableIfNotExists(Of IdentOrmModel.Recurso)()
            db.CreateTableIfNotExists(Of IdentOrmModel.Requisicao)()
            db.CreateTableIfNotExists(Of IdentOrmModel.RequisicaoRecurso)()
            db.CreateTableIfNotExists(Of IdentOrmModel.PropriedadesRecurso)()
            db.CreateTableIfNotExists(Of IdentOrmModel.RequisicaoAprovacao)()
            db.CreateTableIfNotExists(Of IdentOrmModel.GestaoRecursosConfiguracoes)()
            db.CreateTableIfNotExists(Of IdentOrmModel.GestaoRecursosFinalidade)()
            db.CreateTableIfNotExists(Of IdentOrmModel.GestaoRecursosAprovador)()
        End Using
    End Sub

End Class
End Namespace
