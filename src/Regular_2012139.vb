' Adds two nonclustered indexes to BD_Escola: one on M_MatriculaFalta keyed by FK_TipoFalta and
' one on M_LinhaMatricula keyed by FK_Matricula. The first attempt carries extra columns with
' INCLUDE, and if either statement throws, the inner catch runs a second form of both. Any
' exception from that second form lands in the outer catch and is ignored, so ChildRun lets no
' exception escape.
Namespace LorroTix
Class Regular_2012139
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            Try
                ' The IF NOT EXISTS test on sys.indexes makes this statement skip creation when an
                ' index with this name already exists on dbo.M_MatriculaFalta.
                InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BD_Escola, "IF NOT EXISTS (SELECT * FROM sys.indexes WHERE name = 'idx_matriculafalta_linhamatricula' AND object_id = OBJECT_ID('dbo.M_MatriculaFalta')) CREATE NONCLUSTERED INDEX idx_matriculafalta_linhamatricula ON dbo.M_MatriculaFalta (FK_TipoFalta) INCLUDE (FK_LinhaMatricula)", InovarMais.Core.SQL.EmptyParam)
                InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BD_Escola, "CREATE NONCLUSTERED INDEX idx_linhamatricula_matricula_linhamatricula_ofertaturno ON dbo.M_LinhaMatricula (FK_Matricula) INCLUDE (PK_LinhaMatricula, FK_OfertaTurno)", InovarMais.Core.SQL.EmptyParam)
            Catch ex2 As Exception ' pode ser que estejamos em sqlserver2008, sem F8
                ' This form builds the same two index names with the INCLUDE columns turned into
                ' trailing ASC key columns, so both forms cover the same columns. If the first
                ' attempt already created the M_MatriculaFalta index, the name check here skips
                ' it.
                InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BD_Escola, "IF NOT EXISTS (SELECT * FROM sys.indexes WHERE name = 'idx_matriculafalta_linhamatricula' AND object_id = OBJECT_ID('dbo.M_MatriculaFalta')) CREATE NONCLUSTERED INDEX idx_matriculafalta_linhamatricula ON dbo.M_MatriculaFalta (FK_TipoFalta ASC, FK_LinhaMatricula ASC)", InovarMais.Core.SQL.EmptyParam)
                InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BD_Escola, "CREATE NONCLUSTERED INDEX idx_linhamatricula_matricula_linhamatricula_ofertaturno ON dbo.M_LinhaMatricula (FK_Matricula ASC, PK_LinhaMatricula ASC, FK_OfertaTurno ASC)", InovarMais.Core.SQL.EmptyParam)
            End Try
        Catch ex As Exception
            ' já pode existir.
        End Try
    End Sub

    Public Overrides Function Version() As String
        Return "2012.139"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD_Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 1, 13, 11, 11, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
