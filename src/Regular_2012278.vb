' Adds one C_DisciplinaENES row for code 'N102' and discipline 186, with group and type both 0,
' then links that row to exam codes 714 and 325. Run forwards to the inherited MotherRun, and
' ChildRun runs the insert, the key lookup and the links, in that order.
Imports InovarMais
Imports LorroTix.BdPrincipal

Namespace LorroTix
Friend Class Regular_2012278
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 8, 4, 17, 30, 0)
        End Get
    End Property

#End Region

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N102', 186, 0, 0)", Core.SQL.EmptyParam)

        ' The key is read back by matching all four inserted values, including the two zeros.
        Dim disciplinaEnes As Integer = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N102' and FK_Disciplina = 186 and FK_GrupoOpcaoDisciplinar = 0 and FK_TipoDisciplina = 0", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ", 714)", Core.SQL.EmptyParam)
        ' The same key is reused here, so the one row ends up with two link rows.
        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ", 325)", Core.SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String

        Return "2012.278"

    End Function

#End Region

End Class
End Namespace
