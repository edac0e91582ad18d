' Fills FK_ProfessorActividadeNaoLectiva_New on P_SumariosActividadesNaoLectivas with the key of
' the matching P_ProfessorActividadesNaoLectivas row, in one set-based UPDATE on the R database.
' Rows are matched by teacher, class and activity, both sides limited to activity 11, and the
' class must belong to the same AnoLectivo through m_turma.
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012300
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 27, 16, 0, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        'Associar o ID do nosso PTinst sumário ao PK dos sumários actividades não lectivas associados
        Actualiza()
    End Sub

    Private Sub Actualiza()
        Dim strSql As String
        ' Only summaries whose new key is still 0 are touched, so a rerun leaves filled rows
        ' alone; summaries must have AplicacaoOrigem 2 while professor rows may have 0 or 2, and
        ' if several professor rows match one summary SQL Server takes one of them.
        strSql = "update s " _
        & "set " _
        & "s.FK_ProfessorActividadeNaoLectiva_New= p.PK_ProfessorActividadeNaoLectiva " _
        & "from P_SumariosActividadesNaoLectivas s join P_ProfessorActividadesNaoLectivas p " _
        & "on s.FK_Professor= p.FK_Professor and s.FK_Turma= p.FK_Turma " _
        & "and s.FK_ActividadeNaoLectiva=p.FK_ActividadeNaoLectiva " _
        & "join m_turma m on p.FK_Turma = m.PK_Turma " _
        & "where(s.FK_ProfessorActividadeNaoLectiva_New = 0) " _
        & "And s.FK_ActividadeNaoLectiva= 11 " _
        & "and p.FK_ActividadeNaoLectiva = 11 " _
        & "And s.DataSumario >'20170901' " _
        & "And s.DataSumario<'20180901' " _
        & "and p.AnoLectivo=2017 " _
        & "and m.AnoLectivo=2017 " _
        & "and s.AplicacaoOrigem=2 " _
        & "and p.AplicacaoOrigem in(0,2);"
        SQL.X(InovarMais.Core.Shared.BdItem.R, strSql)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.300"
    End Function
End Class
End Namespace
