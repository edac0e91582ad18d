' Data update on the Apps database, versioned "2012.505", that fills the Igefe JSON of
' D_DisciplinaTurmaMISI rows for school year 2026 that still carry the placeholder code "--" and
' are flagged ExportarParaMISI. Class and curricular matrix ids are read from the Inovar database
' and joined into literal IN lists. Two independent Try blocks handle AppItem 2 rows with the CEF
' JSON and AppItem 1 rows with the professional JSON. In each block the specific JSON is written
' first, and then "{}" goes to every row that still matches, so the order of the two UPDATEs
' decides which rows end up empty.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
    ''' <summary>Popula o campo Igefe das disciplinas das turmas MISI para o ano lectivo 2026 com a identificacao
    ''' completa da disciplina (tipo de ensino, modalidade, codigo, ano/nivel). Para disciplinas sem
    ''' correspondencia possivel, grava o JSON vazio ("{}").</summary>
    Friend Class Regular_2012505
        Inherits RegularHelper
        Implements IUpdateBD

#Region "Constantes"

        ''' <summary>
        ''' Used both in the Inovar queries and as the year of CreatedOn, so changing it moves both.
        ''' </summary>
        Private Const AnoLetivo As Integer = 2026

        Private Const JsonCEF As String = "{""tipo_ensino"":""Cursos de Educação e Formação"",""modalidade"":""Cursos de Educação e Formação"",""tipo_disciplina"":""Disciplina"",""cod_disciplina"":""DACEF996"",""des_disciplina"":""Formação Tecnológica"",""ano_escolar"":""7"",""misi"":[]}"

        Private Const JsonProfissional As String = "{""tipo_ensino"":""Profissional"",""modalidade"":""Profissional"",""tipo_disciplina"":""Disciplina"",""cod_disciplina"":""DACP0997"",""des_disciplina"":""Formação Tecnológica"",""ano_escolar"":""10"",""misi"":[]}"

        Private Const SemCorrespondencia As String = "{}"

        ''' <summary>
        ''' These two values are inlined into the professional matrix query as the
        ''' FK_ComponenteFormacao and FK_SistemaEnsino filters.
        ''' </summary>
        Private Const ComponenteTecnica As Integer = 14
        Private Const SistemaProfissional As Integer = 2

#End Region

#Region "Proprieadades"

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Apps
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.505"
        End Function

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(AnoLetivo, 10, 21, 12, 0, 0)
            End Get
        End Property

#End Region

#Region "Metodos"

        ' Condicao comum a identificar UFCDs ainda sem disciplina definida (codigo "--") exportadas para MISI.
        Private Shared Function CondicaoDisciplinaPorUfcd(prefixo As String) As String
            ' prefixo is prepended to both columns, so "t." would give t.Igefe and
            ' t.ExportarParaMISI; every call here passes "". The doubled quotes make the SQL
            ' pattern '%"cod_disciplina":"--"%', which only matches JSON written without spaces
            ' around the colon.
            Return prefixo & "Igefe LIKE '%""cod_disciplina"":""--""%' AND " &
                   prefixo & "ExportarParaMISI = 1"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Disciplinas das turmas MISI no ano lectivo 2026.
            Try
                ' Class and matrix ids are read from the Inovar database and inlined as literal
                ' lists, since the updates run on Apps.
                Dim turmas As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Inovar,
                        "SELECT PK_Turma, FK_Ano FROM M_Turma WHERE AnoLectivo = " & AnoLetivo, SQL.EmptyParam)
                Dim turmasAno As List(Of Integer) = turmas.Distinct("PK_Turma")
                ' DataTable.Select filters the rows already loaded in memory by the listed FK_Ano
                ' values, so no second query is needed; this list feeds only the JsonCEF update.
                Dim turmasCef As List(Of Integer) = turmas.Select("FK_Ano IN (18, 19, 20, 21, 22, 23, 42, 43, 44, 47)").Distinct("PK_Turma")
                ' The % wildcard lets the category match with or without the accent, for example
                ' both Tecnológica and Tecnologica.
                Dim matrizesTec As List(Of Integer) = SQL.Q(InovarMais.Core.Shared.BdItem.Inovar,
                        "SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE Categoria LIKE 'Tecnol%gica'", SQL.EmptyParam).Distinct("PK_MatrizCurricular")

                ' Both lists must be non-empty, because an empty String.Join would produce "IN
                ' ()", which is invalid SQL.
                If turmasCef.Count > 0 AndAlso matrizesTec.Count > 0 Then
                    SQL.X(InovarMais.Core.Shared.BdItem.Apps,
                          "UPDATE D_DisciplinaTurmaMISI SET Igefe = @Igefe " &
                          "WHERE AppItem = 2 AND FK_Turma IN (" & String.Join(",", turmasCef) & ")" &
                          " AND FK_MatrizCurricular IN (" & String.Join(",", matrizesTec) & ")" &
                          " AND " & CondicaoDisciplinaPorUfcd(""),
                          SQL.Parameter("Igefe", JsonCEF))
                End If

                ' This runs after the CEF update. Rows just set to JsonCEF no longer contain "--"
                ' and are skipped, so only the remaining placeholder rows of the year's classes
                ' become "{}".
                If turmasAno.Count > 0 Then
                    SQL.X(InovarMais.Core.Shared.BdItem.Apps,
                          "UPDATE D_DisciplinaTurmaMISI SET Igefe = @Igefe " &
                          "WHERE AppItem = 2 AND FK_Turma IN (" & String.Join(",", turmasAno) & ")" &
                          " AND " & CondicaoDisciplinaPorUfcd(""),
                          SQL.Parameter("Igefe", SemCorrespondencia))
                End If
            Catch
            End Try

            ' Disciplinas das turmas dos cursos profissionais no ano lectivo 2026.
            Try
                ' PKs das turmas do ano lectivo
                Dim dt As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Inovar,
                                            "SELECT PK_Turma FROM M_Turma WHERE AnoLectivo = " & AnoLetivo, SQL.EmptyParam)
                ' Ids are read row by row with 0 as the fallback passed to Try, and any id not
                ' above zero is dropped.
                Dim turmasIds As List(Of Integer) = dt.Rows.Cast(Of DataRow)().
                                                    Select(Function(r) r.Try("PK_Turma", 0)).
                                                    Where(Function(id) id > 0).ToList()

                ' With no classes there is nothing to update, and an empty IN list would be
                ' invalid. Return leaves ChildRun entirely, which skips nothing because this is
                ' the last block.
                If turmasIds.Count = 0 Then Return

                ' Matrizes da componente tecnica dos cursos profissionais com oferta curricular no ano lectivo.
                Dim dtComp As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Inovar,
                                                "SELECT DISTINCT mc.PK_MatrizCurricular " &
                                                "FROM M_Turma t " &
                                                "JOIN M_OfertaCurricular oc ON oc.FK_Turma = t.PK_Turma " &
                                                "JOIN C_DistribuicaoCurricular dc ON dc.PK_DistribuicaoCurricular = oc.FK_DistribuicaoCurricular " &
                                                "JOIN C_MatrizCurricular mc ON mc.PK_MatrizCurricular = dc.FK_MatrizCurricular " &
                                                "JOIN C_Curso c ON c.PK_Curso = mc.FK_Curso " &
                                                "WHERE t.AnoLectivo = " & AnoLetivo &
                                                " AND mc.FK_ComponenteFormacao = " & ComponenteTecnica &
                                                " AND c.FK_SistemaEnsino = " & SistemaProfissional, SQL.EmptyParam)
                ' Extracted the same way as the classes. An empty list only skips the professional
                ' JSON update below, not the "{}" one.
                Dim disciplinasIds As List(Of Integer) = dtComp.Rows.Cast(Of DataRow)().
                                                          Select(Function(r) r.Try("PK_MatrizCurricular", 0)).
                                                          Where(Function(id) id > 0).ToList()

                Dim turmasSql As String = String.Join(",", turmasIds)
                ' Shared by both updates below, so the second one reaches exactly the rows the
                ' first left untouched.
                Dim condicaoBase As String =
                    "AppItem = 1 AND FK_Turma IN (" & turmasSql & ") AND " & CondicaoDisciplinaPorUfcd("")

                ' Componente tecnica planeada -> JSON preenchido; restantes -> JSON vazio.
                If disciplinasIds.Count > 0 Then
                    SQL.X(InovarMais.Core.Shared.BdItem.Apps,
                          "UPDATE D_DisciplinaTurmaMISI SET Igefe = @Igefe " &
                          "WHERE " & condicaoBase &
                          " AND FK_MatrizCurricular IN (" & String.Join(",", disciplinasIds) & ")",
                          SQL.Parameter("Igefe", JsonProfissional))
                End If

                ' Example: a placeholder row whose matrix is in disciplinasIds gets
                ' JsonProfissional above, loses "--", and is skipped here. A row with another
                ' matrix still has "--" and gets "{}". Swapping the two updates would leave every
                ' matching row as "{}".
                SQL.X(InovarMais.Core.Shared.BdItem.Apps,
                      "UPDATE D_DisciplinaTurmaMISI SET Igefe = @Igefe " &
                      "WHERE " & condicaoBase,
                      SQL.Parameter("Igefe", SemCorrespondencia))
            Catch
            End Try
        End Sub

#End Region

    End Class
End Namespace
