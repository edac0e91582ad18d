' Data step that fills FK_TipoDisciplina on D_PlanificacaoConteudos rows that are still 0 and have
' FK_Ano 14 or more. It reads the distinct course and discipline pairs of those rows from the
' school database. It then looks up the matching type in the administrative database's
' correspondence and curriculum tables and sends one batch of UPDATEs back.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Ident_2017009
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 09, 13, 13, 00, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sqlPlanificacao As String = "SELECT distinct FK_Curso, FK_Disciplina, FK_TipoDisciplina FROM D_PlanificacaoConteudos WHERE FK_Ano >= 14 and FK_TipoDisciplina= 0"
        Dim dtPlanificacao As DataTable
        dtPlanificacao = SQL.Q(InovarMais.Core.Shared.BdItem.Escola, sqlPlanificacao, SQL.EmptyParam)
        ' With no candidate rows it stops here, so the course list and the IN text are never built
        ' from an empty table.
        If dtPlanificacao.Rows.Count = 0 Then Exit Sub

        Dim listaDeCursos As List(Of Integer) = InovarMais.Core.Extensions.Data.DataTables.Distinct(dtPlanificacao, "FK_Curso")

        Dim sqlCorrespondencias As String = "select distinct Fk_TipoDisciplina, FK_Curso, FK_Disciplina " &
                          " from C_CorrespondenciaTipoDisciplinasSecundario " &
                          " inner join C_MatrizCurricular on Fk_MatrizCurricular = PK_MatrizCurricular " &
                          " where fk_curso in " & (BuildIN(listaDeCursos, ""))


        Dim dtCorrespondencias As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Administrativa, sqlCorrespondencias, SQL.EmptyParam)

        Dim sbUpdates As New Text.StringBuilder
        Dim modeloUpdate As String = "Update D_PlanificacaoConteudos set FK_TipoDisciplina={0} where Fk_curso = {1} and FK_Disciplina={2} and Fk_ano >= 14  and FK_TipoDisciplina= 0;"
        For Each ROW As DataRow In dtPlanificacao.Rows
            Dim FkCurso As Integer
            Dim Fk_TipoDisciplina As Integer
            With ROW
                FkCurso = .Try("Fk_curso", 0)
                Dim FkDisciplia As Integer = .Try("Fk_Disciplina", 0)

                Dim filtro As String = "Fk_curso = {0} and FK_Disciplina = {1}".FormatWith(FkCurso, FkDisciplia)
                ' Matching happens in memory with DataTable.Select on course and discipline. A
                ' pair with no correspondence is skipped and keeps type 0, and when several rows
                ' match only the first returned row is used.
                Dim vals() As DataRow = dtCorrespondencias.Select(filtro)
                If vals.Length = 0 Then Continue For

                Fk_TipoDisciplina = vals(0).Try("Fk_TipoDisciplina", 0)
                ' For course 5, discipline 12 and type 3, this appends an UPDATE setting
                ' FK_TipoDisciplina=3 where Fk_curso = 5 and FK_Disciplina=12. Its
                ' FK_TipoDisciplina= 0 condition limits it to rows not yet set.
                sbUpdates.AppendLine(modeloUpdate.FormatWith(Fk_TipoDisciplina, FkCurso, FkDisciplia))
            End With
        Next

        Dim SQLX As String
        SQLX = sbUpdates.ToString()

        SQL.X(InovarMais.Core.Shared.BdItem.Escola, SQLX, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2017.009"
    End Function
End Class
End Namespace
