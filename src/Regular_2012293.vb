' Rebuilds the per-school-year rows attached to secondary parameters and to curriculum-discipline
' parameters. ChildRun first deletes year rows and selected parameter rows by fixed filters. It
' then finds parameters left with no year row and inserts year rows for them. Secondary parameters
' get a fixed set of three year keys. Curriculum-discipline parameters get the year keys that the
' common database lists for their education level. The deletes must come first, because the later
' selects find parameters by the absence of year rows. Each table's inserts go out as a single
' joined batch.
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012293
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public Overrides Function Version() As String
        Return "2012.293"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 18, 16, 0, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Two deletes in one batch. Secondary year rows outside 14, 15 and 16 are removed, and
        ' curriculum year rows inside that set are removed, so the step at the end can rebuild the
        ' curriculum rows from the common table.
        InovarMais.Core.SQL.Q(LorroTix.Bd.Current, "delete from C_ParametroSecundarioAnoEscolar where FK_AnoEscolar not in (14, 15, 16); delete from C_ParametroCurriculoDisciplinaAnoEscolar where FK_AnoEscolar in (14, 15, 16);", InovarMais.Core.SQL.EmptyParam)

        ' Joined delete of curriculum-discipline parameters for level-5 matrices that have a
        ' correspondence row, parameter year 2017, CursoOficial 0 and no end year. isnull makes a
        ' null AnoLectivoFim count as 0.
        InovarMais.Core.SQL.Q(LorroTix.Bd.Current, "delete C_ParametroCurriculoDisciplina from C_Curso join C_MatrizCurricular m on PK_Curso = FK_Curso join C_CorrespondenciaTipoDisciplinasSecundario c on PK_MatrizCurricular = Fk_MatrizCurricular join C_ParametroCurriculoDisciplina p on m.PK_MatrizCurricular = p.FK_MatrizCurricular where FK_NivelEnsino = 5 and AnoLectivoParametro = 2017 and CursoOficial = 0 and isnull(AnoLectivoFim,0) = 0", InovarMais.Core.SQL.EmptyParam)

        ' Same course and matrix joins, but parameters are matched on discipline, option group and
        ' discipline type, and only for levels other than 5.
        InovarMais.Core.SQL.Q(LorroTix.Bd.Current, "delete C_ParametroSecundario from C_Curso join C_MatrizCurricular m on PK_Curso = FK_Curso join C_CorrespondenciaTipoDisciplinasSecundario c on PK_MatrizCurricular = Fk_MatrizCurricular join C_ParametroSecundario p on m.FK_Disciplina = p.Fk_Disciplina and m.FK_GrupoOpcaoDisciplinar = p.Fk_GrupoOpcaoDisciplinar and c.Fk_TipoDisciplina = p.Fk_TipoDisciplina where FK_NivelEnsino <> 5 and AnoLectivo = 2017 and CursoOficial = 0 and isnull(AnoLectivoFim,0) = 0 ", InovarMais.Core.SQL.EmptyParam)

        'corrigir os anos de parametro secundário
        Dim parametros = InovarMais.Core.SQL.Q(LorroTix.Bd.Current, "select distinct PK_ParametroSecundario from C_ParametroSecundario left join C_ParametroSecundarioAnoEscolar on PK_ParametroSecundario = FK_Parametro where PK_ParametroSecundarioAnoEscolar is null", InovarMais.Core.SQL.EmptyParam)
        Dim query As New List(Of String)
        ' The left join with the null test picks parameters with no year row at all. Each one gets
        ' three rows, for years 14, 15 and 16, marked available. Two such parameters produce six
        ' inserts.
        For Each p As DataRow In parametros.Rows
            Dim pkParam As Integer = p.Try("PK_ParametroSecundario", 0)
            query.Add("insert into C_ParametroSecundarioAnoEscolar (fk_parametro, fk_anoescolar, disponivel) values (" & pkParam & ", 14, 1)")
            query.Add("insert into C_ParametroSecundarioAnoEscolar (fk_parametro, fk_anoescolar, disponivel) values (" & pkParam & ", 15, 1)")
            query.Add("insert into C_ParametroSecundarioAnoEscolar (fk_parametro, fk_anoescolar, disponivel) values (" & pkParam & ", 16, 1)")
        Next

        ' Sent as one ";"-joined batch, and only when at least one insert was built.
        If query.Any() Then
            InovarMais.Core.SQL.Q(LorroTix.Bd.Current, String.Join(";", query), InovarMais.Core.SQL.EmptyParam)
        End If

        ' Same orphan search for curriculum parameters, limited to matrices with a correspondence
        ' row. The education level is carried along so its year names can be looked up.
        Dim ppdAno As DataTable = InovarMais.Core.SQL.Q(LorroTix.Bd.Current, "select distinct FK_NivelEnsino, PK_ParametroCurriculoDisciplina from C_Curso join C_MatrizCurricular m on PK_Curso = FK_Curso join C_CorrespondenciaTipoDisciplinasSecundario c on PK_MatrizCurricular = Fk_MatrizCurricular join C_ParametroCurriculoDisciplina p on m.PK_MatrizCurricular = p.FK_MatrizCurricular left join C_ParametroCurriculoDisciplinaAnoEscolar on p.PK_ParametroCurriculoDisciplina = FK_Parametro where PK_ParametroCurriculoDisciplinaAnoEscolar is null", InovarMais.Core.SQL.EmptyParam)
        If ppdAno.Rows.Count > 0 Then
            ' The row-count guard above keeps this CSV of levels non-empty before it goes into the
            ' IN clause run against the common database.
            Dim fkNiveis = ppdAno.Distinct("FK_NivelEnsino")
            Dim ppdAnosEscolares As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Comum, "select PK_NomeAnoEscolar, FK_NivelEnsino from D_NomeAnoEscolar where FK_NivelEnsino in (" & fkNiveis.ToCsv & ")", InovarMais.Core.SQL.EmptyParam)
            Dim querypda As New List(Of String)
            For Each p As DataRow In ppdAno.Rows
                Dim pkParam As Integer = p.Try("PK_ParametroCurriculoDisciplina", 0)
                Dim fkNivel As Integer = p.Try("FK_NivelEnsino", 0)
                ' Filters the in-memory table by level. A level with four year names gives four
                ' inserts per parameter, and a level missing from the common table gives none.
                Dim anos = ppdAnosEscolares.Select("FK_NivelEnsino = " & fkNivel)
                For Each ano In anos
                    querypda.Add("insert into C_ParametroCurriculoDisciplinaAnoEscolar (fk_parametro, fk_anoescolar, disponivel) values (" & pkParam & ", " & ano.Try("PK_NomeAnoEscolar", 0) & ", 1)")
                Next
            Next
            If querypda.Any() Then
                InovarMais.Core.SQL.Q(LorroTix.Bd.Current, String.Join(";", querypda), InovarMais.Core.SQL.EmptyParam)
            End If
        End If
    End Sub
End Class
End Namespace
