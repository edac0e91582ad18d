' Adds a nonclustered index on P_ProfessorCargaHoraria by FK_Professor and FK_OfertaTurno on the R
' database, ignoring any error the statement raises.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012307
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The IF NOT EXISTS guard looks up the same literal name the CREATE uses, so the index is
        ' built once however often this runs; INCLUDE keeps CargaHoraria in the index so lookups
        ' by teacher and shift need not read the table.
        Try
            X(BdItem.R, "IF NOT EXISTS (SELECT * FROM sys.indexes WHERE object_id = OBJECT_ID(N'[dbo].[P_ProfessorCargaHoraria]') AND name = N'<Index_P_ProfessorCargaHoraria_FKProfessor_FKOfertaTurno, sysname,>') CREATE NONCLUSTERED INDEX [<Index_P_ProfessorCargaHoraria_FKProfessor_FKOfertaTurno, sysname,>] ON [dbo].[P_ProfessorCargaHoraria] ([FK_Professor],[FK_OfertaTurno]) INCLUDE ([CargaHoraria])")
        Catch ex As Exception

        End Try

    End Sub
    Public Overrides Function Version() As String
        Return "2012.307"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 1, 23, 15, 47, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
