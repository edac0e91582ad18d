' Links h_horario rows for non-teaching activity 11 to their matching
' P_ProfessorActividadesNaoLectivas key. Actualiza reads the distinct teacher and class pairs
' still unlinked on the E database, looks each pair up among the activity 11 rows of the R
' database, and batches one UPDATE per matched pair into a single script run back on E. It returns
' early, writing nothing, when E can't be reached or either query yields no rows.
Imports System.Text
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012299
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 17, 16, 0, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Associar o PK da tabela P_ProfessorActividadeNaoLectiva à tabela h_horario
        ' onde o fk_professor, fk_turma PK_ProfessorActividadeNaoLectiva tem sumário de Componente Direce turma
        Actualiza()
    End Sub

    Private Sub Actualiza()

        ' Both the first read and the final write go to E, so the whole update is skipped when
        ' that database can't be reached.
        If Not CanConnectTo(BdItem.E) Then Return

        Dim strSql As String

        ' Only rows whose FK_ProfessorActividadeNaoLectiva is still 0 are read, so rows linked on
        ' an earlier run are not picked up again.
        strSql = "select distinct FK_Professor, fk_turma from h_horario where FK_ActividadeNaoLectiva =11 and fk_turma >0  and FK_ProfessorActividadeNaoLectiva=0 and AplicacaoOrigem =2 And Dia >'20170901' And Dia<'20180901'"
        Dim tab As DataTable = SQL.Q(BdItem.E, strSql)

        If tab.Rows.Count = 0 Then Return

        strSql = "select distinct PK_ProfessorActividadeNaoLectiva, FK_Professor, FK_Turma from P_ProfessorActividadesNaoLectivas where FK_Turma > 0 And AnoLectivo = 2017 And FK_ActividadeNaoLectiva = 11;"
        Dim tabProfsLectivas As DataTable = SQL.Q(BdItem.R, strSql)

        If tabProfsLectivas.Rows.Count = 0 Then Return

        Dim b As New StringBuilder
        Dim sqlUpdates As String

        For Each dr As DataRow In tab.Rows

            Dim fk_professor As Integer = dr.Try("FK_Professor", 0)
            Dim fk_turma As Integer = dr.Try("fk_turma", 0)

            ' DataTable.Select filters the rows already loaded from R; both values are Integer,
            ' read with a 0 fallback, so the filter text is a plain numeric comparison.
            Dim [select] As String = $"FK_Professor = {fk_professor} AND fk_turma = {fk_turma}"
            Dim rows = tabProfsLectivas.Select([select])

            If Not rows.Any Then
                'It comes empty, not interesting...
                Continue For
            End If

            ' When several R rows share the same teacher and class, only the first one is used.
            Dim drResult As DataRow = rows.First
            Dim PK_PTinst As Integer = drResult.Try("PK_ProfessorActividadeNaoLectiva", 0)

            ' The UPDATE appended next repeats every filter of the first query plus this teacher
            ' and class, so it only changes rows still at 0 in the same Dia window.
            If PK_PTinst = 0 Then
                Continue For
            End If

            'UPDATE HERE!
            b.AppendFormat("update h_horario set FK_ProfessorActividadeNaoLectiva={0} where FK_ActividadeNaoLectiva =11 and fk_turma ={1}  and fk_professor ={2}  and FK_ProfessorActividadeNaoLectiva=0 and AplicacaoOrigem =2 And Dia >'20170901' And Dia<'20180901';", PK_PTinst, fk_turma, fk_professor)

            'Por não haver repetidos:
            tabProfsLectivas.Rows.Remove(drResult)

        Next

        sqlUpdates = b.ToString

        ' The builder stays empty when no pair matched, and then no statement is sent to E.
        If Not String.IsNullOrEmpty(sqlUpdates) Then
            SQL.X(BdItem.E, sqlUpdates)
        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2012.299"
    End Function


End Class
End Namespace
