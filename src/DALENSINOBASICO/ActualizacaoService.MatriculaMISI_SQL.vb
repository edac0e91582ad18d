' Maintenance routines that patch school data with raw SQL against the basic-education database
' and, in one case, the identity database. Each routine reads rows through GetDataSet and writes
' changes one statement at a time through ExecuteSQL. Both helpers open a fresh connection per
' call, so nothing here wraps the changes in a transaction.
Imports System.Data.SqlClient

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService

        Private Sub ColocaTipoContratoMEMatriculaAlunos()
            Dim query As String = ""
            ' Without the column on D_Escola there is no contract type to copy, so nothing is
            ' changed.
            If VerificaExisteCampoTabela("D_Escola", "FK_TipoContratoME") = False Then
                Return
            End If

            query = "SELECT FK_TipoContratoME FROM D_Escola GROUP BY FK_TipoContratoME"
            Dim ds As DataSet = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, query)

            ' Only the first returned group is used; if schools hold several contract types, the
            ' other types are ignored.
            If ds.Tables(0).Rows.Count > 0 Then
                If ds.Tables(0).Rows(0)(0) Is DBNull.Value = False Then
                    Dim tipoContrato As Integer = CInt(ds.Tables(0).Rows(0)(0))
                    ' A value outside 1 to 6 leaves the enrolments untouched. Otherwise the UPDATE
                    ' has no WHERE, so every M_Matricula row gets the same type.
                    If tipoContrato >= 1 And tipoContrato <= 6 Then
                        query = "UPDATE M_Matricula SET FK_TipoContratoME = " & CStr(tipoContrato) & ""
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, query, 0)
                    End If
                End If
            End If
        End Sub

        Private Sub ColocaParametrosDisciplinaMISIAlunos()
            Dim query As String = ""
            query = "SELECT PK_DisciplinaTurmaMISI, FK_Turma, CodigoMISI, ParametroDisciplinaMISI "
            query += "FROM D_DisciplinaTurmaMISI "
            query += "WHERE (CodigoMISI IN (21201, 21202, 21239, 21241, 21242, 21243, 21240, 21266, 21274))"

            Dim ds As DataSet = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, query)
            For Each r As DataRow In ds.Tables(0).Rows
                ' A null or blank parameter skips the subject entirely, so its class's students
                ' get no rows.
                If r("ParametroDisciplinaMISI") Is DBNull.Value = True Then
                    Continue For
                End If
                If Trim(CStr(r("ParametroDisciplinaMISI"))) = "" Then
                    Continue For
                End If

                query = "SELECT PK_Matricula FROM M_Matricula WHERE (FK_Turma = " & CInt(r("FK_Turma")) & ")"
                Dim dsM As DataSet = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, query)
                ' One row is written per enrolment in the subject's class. For example, a class
                ' with 25 enrolments and two matching subjects produces 50 inserts.
                For Each rx As DataRow In dsM.Tables(0).Rows
                    query = "INSERT INTO D_DisciplinaTurmaMISIAlunos (FK_DisciplinaTurmaMISI, FK_Matricula, ParametroDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" &
                        CInt(r("PK_DisciplinaTurmaMISI")) & ", " &
                        CInt(rx("PK_Matricula")) & ", '" &
                        Replace(CStr(r("ParametroDisciplinaMISI")), "'", "''") & "', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, query, 0)
                Next
            Next

        End Sub

        Private Sub RetificaExamesBasico(anoLectivo As Integer)
            ' A full copy of the exam table is taken before any row is changed or deleted.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT * INTO D_RegistoExames2_3Ciclo_Copia FROM D_RegistoExames2_3Ciclo", 0)
            For nivelEnsino As Integer = 3 To 4
                ' Exam grades of 0 or less are left out. Each student and subject pair therefore
                ' keeps its highest positive grade.
                Dim retorno As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "select FK_Aluno, max(FK_NotaExame) notamaior, FK_Disciplina from D_RegistoExames2_3Ciclo where AnoLectivo = " & anoLectivo & " and FK_NivelEnsino = " & nivelEnsino & " and FK_NotaExame > 0 group by FK_Aluno, FK_Disciplina").Tables(0)
                For Each item As DataRow In retorno.Rows
                    ' Every record of the pair is raised to that maximum first. Whichever
                    ' duplicate survives the deletion below then carries the best grade. For
                    ' example, grades 3 and 4 become 4 and 4 before one row is removed.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "update D_RegistoExames2_3Ciclo set FK_NotaExame = " & item("notamaior") & "where AnoLectivo = " & anoLectivo & " and FK_NivelEnsino = " & nivelEnsino & " and FK_Disciplina = " & item("FK_Disciplina") & " and FK_Aluno = " & item("FK_Aluno"))
                Next

                Dim alunosDisciplina As New List(Of String)
                Dim registoExames As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_RegistoExames2_3Ciclo, FK_Aluno, FK_Disciplina, FK_NivelEnsino FROM D_RegistoExames2_3Ciclo WHERE AnoLectivo = " & anoLectivo & " AND FK_NivelEnsino = " & nivelEnsino).Tables(0)
                For Each row As DataRow In registoExames.Rows
                    Dim pk = row("PK_RegistoExames2_3Ciclo")
                    Dim fkAluno = row("FK_Aluno")
                    Dim fkDisciplina = row("FK_Disciplina")

                    ' The key joins student and subject ids, for example "12-7". The first row
                    ' seen with a key is kept, and each later row with the same key is deleted.
                    Dim item = String.Join("-", fkAluno, fkDisciplina)
                    If alunosDisciplina.Contains(item) Then
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "DELETE D_RegistoExames2_3Ciclo WHERE PK_RegistoExames2_3Ciclo = " & pk)
                    Else
                        alunosDisciplina.Add(item)
                    End If

                Next
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "UPDATE D_RegistoExames2_3Ciclo SET AlunoExterno = 0" & "WHERE AnoLectivo = " & anoLectivo & " AND FK_NivelEnsino = " & nivelEnsino)

                ' This runs after duplicates are removed, so the count is of distinct subjects per
                ' student at this level. A student with three or more subjects is flagged with
                ' AlunoExterno set to 1; the rest stay at the 0 set just before.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "update D_RegistoExames2_3Ciclo set AlunoExterno = 1 where anoLectivo = " & anoLectivo & " and FK_NivelEnsino = " & nivelEnsino & " and FK_Aluno in (select FK_Aluno from D_RegistoExames2_3Ciclo where anoLectivo = " & anoLectivo & " and FK_NivelEnsino = " & nivelEnsino & " group by FK_Aluno having COUNT(FK_Disciplina) > 2)")
            Next
        End Sub

        Private Sub VerificaExisteCampoVersaoTabelaLicencWeb(Versao As Integer)
            If Not VerificaExisteTabela("D_LicencaWeb", "") Then
                Return
            End If

            ' The column is added and filled only when it is missing. On later runs the stored
            ' version is not updated.
            If Not VerificaExisteCampoTabela("D_LicencaWeb", "Versao") Then
                Dim sqlString As String = "ALTER TABLE D_LicencaWeb ADD Versao VARCHAR(50) NULL "
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlString, InovarMais.Core.SQL.EmptyParam)

                sqlString = "UPDATE D_LicencaWeb SET Versao = '" & Versao & "' "
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlString, InovarMais.Core.SQL.EmptyParam)
            End If
        End Sub

        Private Function GetDataSet(connectionString As String, query As String) As DataSet
            ' A blank query returns a DataSet with no tables, so callers that read Tables(0) need
            ' a non-blank query.
            If Trim(query) = "" Then
                Return New DataSet
            End If
            Using ds As New DataSet
                Using da As New SqlDataAdapter(query, connectionString)
                    ' Fill opens and closes the connection itself.
                    da.Fill(ds)
                    Return ds
                End Using
            End Using
        End Function

        Private Sub ExecuteSQL(connectionString As String, query As String, Optional ByVal timeOut As Integer = 0)
            If Trim(query) = "" Then
                Return
            End If

            Using con As New SqlConnection(connectionString)
                Using cmd As New SqlCommand(query, con)
                    ' A timeout of 0 or less keeps the command's default timeout.
                    If timeOut > 0 Then
                        cmd.CommandTimeout = timeOut
                    End If
                    con.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Private Function CDateddMMyyyy(ByVal data As DateTime) As String
            ' Day and month are padded to two digits, and the year is not padded. For example, day
            ' 5 and month 3 give "05-03-" followed by the year.
            Return CStr(data.Day).PadLeft(2, "0"c) & "-" & CStr(data.Month).PadLeft(2, "0"c) & "-" & CStr(data.Year)
        End Function

    End Class
End Namespace
