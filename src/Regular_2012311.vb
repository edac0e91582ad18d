' Adds a nonclustered index on Fk_LinhaMatriculaNotas of M_LinhaMatriculaNotasSecundario on the R
' database, suppressing any error it raises.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012311
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The sys.indexes lookup uses the same literal name as the CREATE, so once the index
        ' exists later runs do nothing; unlike the other index updates, this one stores no INCLUDE
        ' columns, and the empty Catch hides any failure.
        Try
            X(BdItem.R, "IF NOT EXISTS (SELECT * FROM sys.indexes WHERE object_id = OBJECT_ID(N'[dbo].[M_LinhaMatriculaNotasSecundario]') AND name = N'<Index_LinhaMatriculaNotasSecundario_Fk_LinhaMatriculaNotas, sysname,>') CREATE NONCLUSTERED INDEX [<Index_LinhaMatriculaNotasSecundario_Fk_LinhaMatriculaNotas, sysname,>] ON [dbo].[M_LinhaMatriculaNotasSecundario] ([Fk_LinhaMatriculaNotas]) ")
        Catch ex As Exception

        End Try

    End Sub
    Public Overrides Function Version() As String
        Return "2012.311"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 2, 22, 15, 47, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
