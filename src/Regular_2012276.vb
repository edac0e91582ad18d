' Adds twelve C_DisciplinaENES rows that all share code 'N336' and discipline 857, one for each
' pairing of option group 25, 26 or 43 with discipline type 2, 4, 5 or 9, and links every one of
' them to exam code 848 in M_LigacaoExameDisciplinaENES. Run passes the school key on to the
' inherited MotherRun, while ChildRun overrides a base member and holds the statements run against
' the Inovar database. Inside ChildRun each link insert depends on the key read back just before
' it, so the insert, select and link steps must keep that order for every pairing. Last, it adds a
' covering index on M_MatriculaFalta and lets a failure there pass.
Imports InovarMais
Imports LorroTix.BdPrincipal

Namespace LorroTix
''' <summary>
''' An update step exposed through IUpdateBD: Bd, CreatedOn and Run satisfy that interface, and
''' ChildRun and Version override members of RegularHelper.
''' </summary>
Friend Class Regular_2012276
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    ''' <summary>
    ''' Names the database this update targets. ChildRun does not read this property; it passes the
    ''' same Inovar item directly to every SQL call.
    ''' </summary>
    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Inovar
        End Get
    End Property

    ''' <summary>
    ''' A fixed timestamp exposed through IUpdateBD, built from constant parts on each read, so
    ''' every call gives an equal value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 7, 14, 17, 24, 0)
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Entry point for IUpdateBD. It only forwards pkEscola to the inherited MotherRun and does not
    ''' call ChildRun itself.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' Does this update's database work as twelve repeats of one three-step pattern, followed by an
    ''' index creation.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' First pairing: group 25 with type 2. The insert's result is not kept, so the select that
        ' follows recovers the generated key.
        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 25, 2)", Core.SQL.EmptyParam)

        ' Finds the new row by all four inserted values and takes the first cell of the returned
        ' table as an Integer.
        Dim disciplinaEnes As Integer = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 25 and FK_TipoDisciplina = 2", Core.SQL.EmptyParam), 0)

        ' The key is joined into the statement text as its Integer value. For example, a key of
        ' 1500 gives 'values (1500,848)'.
        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        ' Same pattern for group 26 with type 2. disciplinaEnes is overwritten here, so each link
        ' insert must come after its own select.
        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 26, 2)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 26 and FK_TipoDisciplina = 2", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        ' Group 43 ends the type 2 set. The blocks below repeat groups 25, 26 and 43 for types 4,
        ' 5 and 9, in that order.
        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 43, 2)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 43 and FK_TipoDisciplina = 2", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        ' The type 4 set starts here. Once its three pairings are done, this run has added six
        ' rows and six links.
        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 25, 4)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 25 and FK_TipoDisciplina = 4", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 26, 4)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 26 and FK_TipoDisciplina = 4", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 43, 4)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 43 and FK_TipoDisciplina = 4", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        ' The type 5 set starts here. When these three are done, nine pairings are complete.
        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 25, 5)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 25 and FK_TipoDisciplina = 5", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 26, 5)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 26 and FK_TipoDisciplina = 5", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 43, 5)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 43 and FK_TipoDisciplina = 5", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        ' The type 9 set starts here, bringing the total to twelve C_DisciplinaENES rows and
        ' twelve links to exam 848.
        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 25, 9)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 25 and FK_TipoDisciplina = 9", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 26, 9)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 26 and FK_TipoDisciplina = 9", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into C_DisciplinaENES(Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N336', 857, 43, 9)", Core.SQL.EmptyParam)

        disciplinaEnes = Core.Extensions.Data.DataTables.FirstCell(Of Integer)(Core.SQL.Q(Core.Shared.BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where Codigo = 'N336' and FK_Disciplina = 857 and FK_GrupoOpcaoDisciplinar = 43 and FK_TipoDisciplina = 9", Core.SQL.EmptyParam), 0)

        Core.SQL.X(Core.Shared.BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (" & disciplinaEnes & ",848)", Core.SQL.EmptyParam)

        ' Only the index creation sits inside the Try, and it runs last, so a failure here comes
        ' after every insert above has already run.
        Try

            ' The index is keyed on DataFalta and INCLUDEs four more columns. A query that filters
            ' on DataFalta and reads only those columns can be answered from the index alone.
            Core.SQL.X(Core.Shared.BdItem.Inovar, "CREATE NONCLUSTERED INDEX [IndxMatriculaFalta] ON [dbo].[M_MatriculaFalta] ([DataFalta]) INCLUDE ([FK_TipoFalta],[FK_LinhaMatricula],[HoraInicio],[HoraTermo])", Core.SQL.EmptyParam)

        Catch ex As Exception

            'já existe

        End Try

    End Sub

    ''' <summary>
    ''' The returned string is the class name's numeric suffix with a dot after its first four
    ''' digits.
    ''' </summary>
    Public Overrides Function Version() As String

        Return "2012.276"

    End Function

#End Region

End Class
End Namespace
