' Repairs BD_2 enrolment lines whose situation is 100. Each such line that lacks an
' M_LinhaCompCurricular row gets one inserted, using the class of its curricular offer. All the
' lines returned are then set to situation 1, and their IDs are written to D_Log. One query feeds
' both steps, so the ID list is fixed before any insert runs.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

#Region "Atualizações para Cadeia Nacional"

#Region "Atualização 2013-09-27"

    Friend Class Regular_2012120
        Inherits RegularHelper : Implements IUpdateBD
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The left join keeps enrolment lines that have no component row, so a line can come
            ' back once per component or once with an empty component column.
            Dim dt As DataTable = SQL.Q(BdItem.BD_2, "select c.Fk_Turma, M_LinhaMatricula.PK_LinhaMatricula, PK_LinhaCompCurricular from M_LinhaMatricula left join M_LinhaCompCurricular on M_LinhaCompCurricular.FK_LinhaMatricula = M_LinhaMatricula.PK_LinhaMatricula join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno join M_OfertaCurricular c on FK_OfertaCurricular = PK_OfertaCurricular where FK_SituacaoMatricula = 100", SQL.EmptyParam)
            Dim ids As List(Of Integer) = dt.Distinct("PK_LinhaMatricula")

            Dim script As String = ""

            For Each r As DataRow In dt.Rows
                Dim turma As Integer = r.Try("Fk_Turma", 0)
                Dim lm As Integer = r.Try("PK_LinhaMatricula", 0)
                Dim lcc As Integer = r.Try("PK_LinhaCompCurricular", 0)

                ' A zero lcc marks a row the left join left without a component. Its insert is
                ' appended to one batch instead of being run per row.
                If lcc = 0 Then
                    script &= "insert into M_LinhaCompCurricular (FK_LinhaMatricula, Fk_Turma) values (" & lm & ", " & turma & "); "
                End If
            Next

            If script <> "" Then
                SQL.X(BdItem.BD_2, script, SQL.EmptyParam)
            End If

            ' ids comes from every returned row, so lines that already had components are also
            ' moved to situation 1. On an empty result neither the update nor the log runs.
            If (ids.Count > 0) Then
                SQL.X(BdItem.BD_2, "update m_linhamatricula set fk_situacaomatricula = 1 where pk_linhamatricula in " & BuildIN(ids, "-1"), SQL.EmptyParam)

                ' The same BuildIN text goes into the log description, so the record lists exactly
                ' the IDs updated above.
                SQL.X(BdItem.BD_2, "insert into d_log (tipo, descricao) values ('AlteracaoSituacao100para1', 'Os seguintes IDs de LinhasMatricula foram alterados de 100 para 1: " & BuildIN(ids, "-1") & "')", SQL.EmptyParam)
            End If
        End Sub

        Public Overrides Function Version() As String
            Return "2012.120"
        End Function

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BD_2
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2013, 10, 8, 17, 36, 0)
            End Get
        End Property

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
    End Class

#End Region

#End Region

End Namespace
