' Update step for the regular database that deletes exam-subject link rows whose ENES subject row
' no longer exists. ChildRun first checks that both tables exist and exits quietly if either is
' missing. It then runs a single delete, which finds orphans through a left join.
Imports LorroTix
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012490 'ex: Regular_2012204
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Propriedades"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BdRegular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.490"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 06, 08, 15, 56, 0)
        End Get
    End Property
#End Region

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola) ' não apagar esta instrução
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Without these checks the delete would fail on a database lacking either table.
        If Not VerificaExisteTabela("M_LigacaoExameDisciplinaENES", "") Then Exit Sub
        If Not VerificaExisteTabela("C_DisciplinaENES", "") Then Exit Sub

        ' The left join leaves denes null exactly when no C_DisciplinaENES row matches
        ' FK_DisciplinaENES, so only those unmatched links are removed. Running it again finds
        ' nothing more to delete.
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BdRegular, "delete lig
                                from dbo.M_LigacaoExameDisciplinaENES lig
                                left join dbo.C_DisciplinaENES denes ON denes.PK_DisciplinaEnes = lig.FK_DisciplinaENES
                                where denes.PK_DisciplinaEnes is null", InovarMais.Core.SQL.EmptyParam)

    End Sub
End Class
End Namespace
