' Creates a covering nonclustered index on P_ProfessorSumario, keyed by FK_Professor and
' DataSumario and including five more columns, by sending the DDL through SQL.X to the Colegio
' database.
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012269
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 1, 12, 17, 24, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)


        Try
            ' The IF NOT EXISTS test looks the name up in sysindexes without filtering by table.
            ' So creation is skipped when an index with this name exists anywhere in the database,
            ' and a rerun does nothing.
            Dim query = "IF NOT EXISTS (SELECT name FROM sysindexes WHERE name = 'idx_query_sumarios_by_professor_and_data') Create nonclustered index idx_query_sumarios_by_professor_and_data on dbo.P_ProfessorSumario (FK_Professor, DataSumario) include(FK_Turma, FK_Disciplina, FK_OfertaTurno, HoraInicio, HoraTermo);"
            SQL.X(InovarMais.Core.Shared.BdItem.Colegio, query, SQL.EmptyParam)

        Catch ex As Exception
            ' Any exception from SQL.X is caught and dropped; the assignment to olkolk has no
            ' effect. A failed creation therefore does not stop the rest of the update.
            Dim olkolk = 0
        End Try

    End Sub


    Public Overrides Function Version() As String
        Return "2012.269"
    End Function

End Class
End Namespace
