' Creates two nonclustered indexes on the R database, one on M_LinhaMatricula keyed by
' FK_Matricula and FK_OfertaTurno and one on M_LinhaMatriculaNotas keyed by FK_LinhaMatricula.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012305
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Each statement checks sys.indexes for the exact name it then creates, so a rerun skips
        ' an index that exists; that name includes the angle-bracket text literally, so the check
        ' and the CREATE must keep the same string. Any exception is swallowed, and one from the
        ' first statement skips the second.
        Try
            X(BdItem.R, "IF NOT EXISTS (SELECT * FROM sys.indexes WHERE object_id = OBJECT_ID(N'[dbo].[M_LinhaMatricula]') AND name = N'<IndexLinhaMatricula_Matricula_OfTurno, sysname,>') CREATE NONCLUSTERED INDEX [<IndexLinhaMatricula_Matricula_OfTurno, sysname,>] ON [dbo].[M_LinhaMatricula] ([FK_Matricula],[FK_OfertaTurno]) INCLUDE ([PK_LinhaMatricula],[FK_SituacaoMatricula],[DataSituacao])")
            X(BdItem.R, "IF NOT EXISTS (SELECT * FROM sys.indexes WHERE object_id = OBJECT_ID(N'[dbo].[M_LinhaMatriculaNotas]') AND name = N'<IndexLinhaMatriculaNotas_LinhaM, sysname,>') CREATE NONCLUSTERED INDEX [<IndexLinhaMatriculaNotas_LinhaM, sysname,>] ON [dbo].[M_LinhaMatriculaNotas] ([FK_LinhaMatricula]) INCLUDE ([FK_Alinea1Periodo],[Nota1P])")
        Catch ex As Exception

        End Try

    End Sub
    Public Overrides Function Version() As String
        Return "2012.305"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 1, 4, 15, 47, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
