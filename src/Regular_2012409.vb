' Adds subject 219 to the matrix of official course 635 as an 'Específica' entry with Ordem 28 and
' 4 hours. It also adds the entry's FK_Ano 16 distribution row and a type-5 correspondence. All of
' this is skipped if the course already has subject 219.
Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012409
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.409"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 8, 23, 8, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim pkCurso = SQL.Q(BdItem.Regular, "select pk_curso from c_curso where codigo_interno = 635 and cursooficial = 1", SQL.EmptyParam).FirstCell(0)
        Dim fk_GrupoOpcaoDisciplinar = 0
        Dim TipoDisciplina = 5
        Dim Ordem = 28
        Dim CH = 4
        Dim Categoria = "Específica"
        Dim Fk_Disciplina = 219
        Dim tbEspecifica = SQL.Q(BdItem.Regular, "select * from c_matrizcurricular where fk_curso = " & pkCurso & " and fk_disciplina = " & Fk_Disciplina, SQL.EmptyParam)
        ' Because of this existence check, a repeated run adds nothing.
        If tbEspecifica.Rows.Count > 0 Then Exit Sub
        Dim s As String
        ' All three inserts go in one batch. The new matrix id is selected into @id1 by course,
        ' subject and option group, then used as FK_MatrizCurricular for the distribution and
        ' correspondence rows.
        s = "insert into C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, CargaHorariaTotal, fk_grupoopcaodisciplinar) values (" & pkCurso & ", " & Ordem & ", " & Fk_Disciplina & ", '" & Categoria & "', " & CH & ", " & fk_GrupoOpcaoDisciplinar & "); " &
            "declare @id1 int; select @id1 = pk_matrizcurricular from C_MatrizCurricular where FK_Curso = " & pkCurso & " and FK_Disciplina = " & Fk_Disciplina & " and fk_grupoopcaodisciplinar = " & fk_GrupoOpcaoDisciplinar & "; "
        ' The distribution values are fixed literals (FK_Escola 1, FK_Ano 16, Ordem 1,
        ' FK_TipoAvaliacao 2, 4 hours), the same as in the per-course batch of Regular_2012401.
        s &= "insert into C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria) values (@id1, 1, 16, 1, 2, 4); "
        s &= "insert into C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina) values (@id1, " & TipoDisciplina & ");"
        SQL.X(BdItem.Regular, s, SQL.EmptyParam)
    End Sub
End Class
End Namespace
