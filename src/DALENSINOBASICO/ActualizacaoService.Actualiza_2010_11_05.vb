' Runs one schema and data update step for the basic-education database. It adds a configuration
' column, then moves old lesson summaries (FK_Disciplina = 0) from P_ProfessorSumario into
' P_SumariosNaoIntegrados, deletes them from the source, and sets the MateriaDaDisciplina flag on
' the rows that remain. The insert must come before the delete. The caller gets True on success or
' skip, and False after logging an error.
Imports InovarMais.Core
Imports InovarMais.Avaliacoes
Imports LorroTix.DALENSINOBASICO.LogFileDALEB

Imports SubSonic
Imports SubSonic.SqlQuery
Imports SubSonic.Sugar
Imports System.Data
Imports System.Data.SqlClient
Imports System.ServiceModel


Imports System.Web.HttpContext

Imports LorroTix.SubSonicHelper.ConnString


Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Actualizações ao sistema"

    Private Function Actualiza_2010_11_05_19_05_00() As Boolean

        ' Any exception is logged under code "2010.048" and returns False. This method opens no
        ' transaction, so batches already sent are not rolled back here.
        Try
            ' Runs before the early return below, so the column is created even when there is
            ' nothing to migrate.
            CriaCampo("RestringeAplicacaoDTeAdmin", "D_Configuracao", "BIT NULL")


            'Temos que migrar dados antes de apagarmos
            If Not VerificaExisteCampoTabela("P_ProfessorSumario", "FK_TempoLectivo") Then Return True

            ' Verificar se existem sumários antigos (FK_Disciplina = 0)
            Dim sqlStr = "SELECT * FROM P_ProfessorSumario WHERE FK_Disciplina = 0 ORDER BY DataSumario ASC, FK_TempoLectivo ASC"
            Dim ds As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, sqlStr)
            Dim dt As DataTable = ds.Tables(0)

            ' With no old summaries, nothing is inserted or deleted, but the MateriaDaDisciplina
            ' updates below still run.
            If dt.Rows.Count > 0 Then

            ' Inserir os dados em P_SumariosNaoIntegrados 
            Dim sumariosDaTurma As New Dictionary(Of Integer, Integer)

            sqlStr = ""

            Dim i As Integer = 0
            For Each dr As DataRow In dt.Rows

                ' Dates become quoted yyyyMMdd literals, which SQL Server reads the same way under
                ' any language setting.
                Dim DataSumário = "'" & CDate(dr("DataSumario")).ToString("yyyyMMdd") & "'"
                Dim FK_TempoLectivo As Integer = dr("FK_TempoLectivo")
                Dim FK_Turma As Integer = dr("FK_Turma")
                ' The substituted discipline, shift offer and teacher become the summary's own
                ' discipline, shift offer and the teacher to substitute.
                Dim FK_DisciplinaQueFoiSubstituída As Integer = dr("FK_DisciplinaQueFoiSubstituida")
                ' Single quotes are doubled so the text stays inside its SQL string literal.
                Dim DescricaoSumario As String = Replace(dr("DescricaoSumario"), "'", "''")
                Dim DataGravacao = "'" & CDate(dr("DataGravacao")).ToString("yyyyMMdd") & "'"
                Dim FK_OfertaTurnoDiscSubstituída As Integer = dr("FK_OfertaTurnoDiscSubstituida")
                Dim FK_ProfessorQueFoiSubstituído As Integer = dr("FK_ProfessorQueFoiSubstituido")
                Dim createdOn As String = "'" & CDate(dr("createdOn")).ToString("yyyyMMdd") & "'"
                Dim NumeroSumario As Integer
                ' Numbers summaries per class, starting at 1, in date and period order. For
                ' example, three rows for class 7 get numbers 1, 2 and 3.
                If sumariosDaTurma.ContainsKey(FK_Turma) Then
                    sumariosDaTurma(FK_Turma) += 1
                Else
                    sumariosDaTurma(FK_Turma) = 1
                End If
                NumeroSumario = sumariosDaTurma(FK_Turma)

                sqlStr &= "INSERT INTO P_SumariosNaoIntegrados " & _
                      "(FK_ProfessorDoSumario, DataSumario, FK_TempoLectivo, FK_Turma, FK_DisciplinaDoSumario, NumeroSumario, DescricaoSumario, DataGravacao, " & _
                      "FK_OfertaTurnoDoSumario, FK_ProfessorAQuemVaiSubstituir, FK_DisciplinaSubstituida, FK_OfertaTurnoDiscSubstituida, " & _
                      "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy)" & _
                      "VALUES (" & dr("FK_Professor") & ", " & DataSumário & ", " & FK_TempoLectivo & ", " & FK_Turma & ", " & FK_DisciplinaQueFoiSubstituída & ", " & NumeroSumario & _
                      ", '" & DescricaoSumario & "', " & DataGravacao & ", " & FK_OfertaTurnoDiscSubstituída & ", " & FK_ProfessorQueFoiSubstituído & ", 0, 0, " & createdOn & ", '', GETDATE(), ''); "

                'A cada 100 sumários coloca em sql, senão é demasiado pesado
                If i = 100 Then
                    ' With i checked before it is incremented, the first batch sends 101
                    ' statements and each later one sends 100.
                    If sqlStr <> "" Then ExecuteSQL(SubsonicProviderHelpers.Basico, sqlStr, 6000)
                    sqlStr = ""
                    i = 0

                End If

                i += 1

            Next

            ' Sends whatever is left after the last full batch.
            If sqlStr <> "" Then ExecuteSQL(SubsonicProviderHelpers.Basico, sqlStr, 6000)

            ' Apagar os sumários antigos
            sqlStr = "DELETE FROM P_ProfessorSumario WHERE FK_Disciplina = 0"
            ExecuteSQL(SubsonicProviderHelpers.Basico, sqlStr, 0)
            End If

            ' Actualiza a MateriaDaDisciplina 
            sqlStr = "UPDATE P_ProfessorSumario SET MateriaDaDisciplina = {0} WHERE FK_Disciplina {1} FK_DisciplinaQueFoiSubstituida AND FK_DisciplinaQueFoiSubstituida <> 0"
            ' Rows whose discipline equals the substituted one get 1, and the others get 0. Rows
            ' with FK_DisciplinaQueFoiSubstituida = 0 are left unchanged.
            ExecuteSQL(SubsonicProviderHelpers.Basico, String.Format(sqlStr, "1", "="), 0)
            ExecuteSQL(SubsonicProviderHelpers.Basico, String.Format(sqlStr, "0", "<>"), 0)

        Catch ex As Exception
            EscreveLogErro("2010.048", ex.Message)
            Return False
        End Try


        Return True

    End Function


#End Region


End Class
End Namespace
