' Brings the EFA database to version 2025.001, with Run passing control to the inherited
' MotherRun. ChildRun uses one connection for every step: it adds a CET row to C_Curso when none
' exists, creates the three CursoProprio tables, and then adds IdModuloProprio to the two module
' tables and IdCursoProprio to Turma.
Imports InovarMais
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
' ==========================================+
' 2025.001
Class EFA_202501
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.EFA
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 9, 24, 18, 0, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using Db = EFADataConnection.DBFactory.OpenDbConnection
            ' Like the table and column steps below, this insert is skipped when C_Curso already
            ' holds a 'CET' row.
            If Db.SqlScalar(Of Integer)("SELECT COUNT(*) FROM C_Curso WHERE Designacao = @Designacao", New With {.Designacao = "CET"}) = 0 Then
                ' Every column except Designacao gets an empty string or 0, so the new row leaves
                ' no column NULL.
                Db.ExecuteSql("INSERT INTO C_Curso (Designacao, Niveis, Profissional, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra)
VALUES ('CET', '', 0, 0, '', 0)")
            End If
            ' These tables are created before the column steps, and OrmLite skips any that already
            ' exist.
            Db.CreateTableIfNotExists(Of EFAOrmModel.CursoProprio)
            Db.CreateTableIfNotExists(Of EFAOrmModel.CursoProprioArea)
            Db.CreateTableIfNotExists(Of EFAOrmModel.CursoProprioModulo)

            ' Version 2025.002 later fills the NULLs in this column with 0 and makes it NOT NULL
            ' in both EFA_MatriculaModulo and EFA_TurmaModulo, so it relies on this step and the
            ' next one having run.
            Db.AddColumnIfNotExists(Of EFAOrmModel.MatriculaModulo)(Function(x) x.IdModuloProprio, Nothing, "", True)
            Db.AddColumnIfNotExists(Of EFAOrmModel.TurmaModulo)(Function(x) x.IdModuloProprio, Nothing, "", True)
            Db.AddColumnIfNotExists(Of EFAOrmModel.Turma)(Function(x) x.IdCursoProprio, Nothing, "", True)

        End Using

    End Sub

    Public Overrides Function Version() As String
        Return "2025.001"
    End Function
End Class
End Namespace
