' Replaces subject 1053 named 'Teatro' with a new subject 1055 of the same name. When 1053 is
' absent, it instead creates 1055 and adds it to the matrices of official courses 635 to 638.
' Before either path, null FK_GrupoOpcaoDisciplinar values in C_MatrizCurricular become 0.
Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012401
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.401"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 7, 8, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        SQL.X(BdItem.Regular, "update C_MatrizCurricular set FK_GrupoOpcaoDisciplinar = 0 where FK_GrupoOpcaoDisciplinar is null", SQL.EmptyParam)
        ' The name check limits the swap to a 1053 row that is actually 'Teatro'.
        Dim dt = SQL.Q(BdItem.Regular, "select * from c_disciplina where pk_disciplina = 1053 and nomeextenso = 'Teatro'", SQL.EmptyParam)
        If dt.Rows.Count > 0 Then
            Dim pk = dt.Rows(0).Try("pk_disciplina")
            Dim tb2 = SQL.Q(BdItem.Regular, "select * from c_matrizcurricular where fk_disciplina = " & pk, SQL.EmptyParam)
            ' Matrix ids are collected before the delete so those rows can be repointed to 1055
            ' afterwards.
            Dim lstMatrizCurricular = tb2.Distinct("pk_matrizcurricular")
            SQL.X(BdItem.Regular, "delete from c_disciplina where pk_disciplina = " & pk, SQL.EmptyParam)
            CriaDisciplina(1055, "Teatro", "Teatro", "T.", 1, True)
            ' With no matrix referring to 1053 the statement would read "in ()", which is not
            ' valid SQL, so the update is skipped.
            If lstMatrizCurricular.Any Then
                SQL.X(BdItem.Regular, "update c_matrizcurricular set fk_disciplina = 1055 where pk_matrizcurricular in (" & String.Join(",", lstMatrizCurricular) & ")", SQL.EmptyParam)
            End If
        Else
            CriaDisciplina(1055, "Teatro", "Teatro", "T.", 1, True)
            ' Returns one row per official course 635–638 that has a matrix entry of
            ' FK_TipoDisciplina 5 or 6, together with that course's highest Ordem.
            Dim tbCursos = SQL.Q(BdItem.Regular, "select PK_Curso, max(ordem) Ordem from c_curso join C_MatrizCurricular on pk_curso = fk_curso join C_CorrespondenciaTipoDisciplinasSecundario on pk_matrizcurricular = fk_matrizcurricular where Codigo_Interno in (635,636,637,638) and CursoOficial = 1 and fk_tipodisciplina in (5, 6) group by pk_curso", SQL.EmptyParam)
            For Each row As DataRow In tbCursos.Rows
                ' For each course, the batch inserts the 1055 matrix row using the course's
                ' highest existing Ordem. It also adds one FK_Ano 16 distribution row and a type-6
                ' correspondence, both keyed by the new matrix id.
                Dim pkCurso = row.Try("PK_Curso", 0)
                Dim ordem = row.Try("Ordem", 0)
                ' @id1 is looked up by course and subject 1055 within the same batch as the
                ' insert.
                SQL.X(BdItem.Regular, "insert into C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, CargaHorariaTotal, fk_grupoopcaodisciplinar) values (" & pkCurso & ", " & ordem & ", 1055, 'Específica', 4, 0); declare @id1 int; select @id1 = pk_matrizcurricular from C_MatrizCurricular where FK_Curso = " & pkCurso & " and FK_Disciplina = 1055; insert into C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria) values (@id1, 1, 16, 1, 2, 4); insert into C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina) values (@id1, 6);", SQL.EmptyParam)
            Next
        End If
    End Sub
End Class
End Namespace
