' Each private function applies one dated schema or data change to the databases reached through
' SubsonicProviderHelpers (Misi, Ident and WinGA), using the shared helpers CriaTabela, CriaCampo,
' AlteraNomeCampoNaTabela, GetDataSet and ExecuteSQL. The main work of each function sits in a
' Try/Catch that passes the exception message to EscreveLogErro with an "Ident - 2010.0xx" code
' and returns False, and returns True otherwise. Many steps are written so that running them again
' does nothing new: LEFT JOIN ... IS NULL filters, updates limited to NULL values, or an early
' return when the target rows already exist. Data fixes build semicolon-separated SQL batches as
' strings and send each batch in a single ExecuteSQL call.
Imports SubSonic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports LorroTix.DALCore
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core.Extensions
Namespace LorroTix.TORMERIO
    Partial Friend Class ActualizacaoService
        ''' <summary>
        ''' Merges duplicate professions in Profissao_MISI into one surviving row each. It first
        ''' records the affected students, guardians and profession rows, then repoints every
        ''' reference to the survivor, and deletes the duplicates last.
        ''' </summary>
        Private Function Actualiza_2011_10_07_12_20_00() As Boolean
            Try
                ' Returns every row whose Profissao value occurs more than once, with the text
                ' trimmed. Rows whose value is unique are not loaded, so nothing happens when
                ' there are no duplicates.
                Dim rows As DataTable = GetDataSet(SubsonicProviderHelpers.Misi, "SELECT PK_ProfissaoMISI, LTRIM(RTRIM(Profissao)) Profissao " & _
                                                                                 "FROM Profissao_Misi " & _
                                                                                 "WHERE Profissao IN ( " & _
                                                                                 "  SELECT Profissao " & _
                                                                                 "  FROM Profissao_MISI " & _
                                                                                 "  GROUP BY Profissao " & _
                                                                                 "  HAVING COUNT(Profissao) > 1)").Tables(0)

                If rows.Rows.Count > 0 Then
                    ' These tables receive the student and guardian rows whose profession codes
                    ' are about to change, captured with their old values before the updates below
                    ' run.
                    CriaTabela("Tmp_I_IdentAluno_ProfissoesAlteradas")
                    CriaTabela("Tmp_D_EncarregadoEducacao_ProfissoesAlteradas")

                    ' Maps each duplicate id to the id that survives. Only the duplicates become
                    ' keys, so the survivor itself is never updated or deleted.
                    Dim dic As New Dictionary(Of Integer, Integer)
                    ' The first row returned for each value is the survivor and the rest map to
                    ' it. For example, ids 4, 9 and 12 sharing one value give dic(9) = 4 and
                    ' dic(12) = 4. The query has no ORDER BY, so which id survives depends on row
                    ' order.
                    For Each value As String In rows.Distinct(Of String)("Profissao")
                        ' Single quotes are doubled so a value containing an apostrophe does not
                        ' break the DataTable filter expression.
                        Dim rowsValue() As DataRow = rows.Select("Profissao = '" & Replace(value, "'", "''") & "'")
                        Dim id As Object = rowsValue(0).Item("PK_ProfissaoMISI")
                        For j As Integer = 1 To rowsValue.Count - 1
                            dic(rowsValue(j).Item("PK_ProfissaoMISI")) = id
                        Next
                    Next
                    ' The IN list holds only the ids that are going to be removed. It is reused by
                    ' the backup inserts, by the archive insert and by the final delete.
                    Dim inList As String = BuildIN(dic.Keys, "")

                    ' Copies the students that reference a duplicate as the father's or mother's
                    ' profession, together with their original codes. The LEFT JOIN on the temp
                    ' table skips students already recorded, so a rerun does not insert them
                    ' twice.
                    ExecuteSQL(SubsonicProviderHelpers.Ident, "INSERT INTO Tmp_I_IdentAluno_ProfissoesAlteradas (FK_IdentAluno, Codigo_Socio_Pai, Codigo_Socio_Mae) " & _
                                                              "SELECT PK_IdentAluno, I.Codigo_Socio_Pai, I.Codigo_Socio_Mae " & _
                                                              "FROM I_IdentAluno I LEFT JOIN Tmp_I_IdentAluno_ProfissoesAlteradas ON PK_IdentAluno = FK_IdentAluno " & _
                                                              "WHERE (I.Codigo_Socio_Pai IN " & inList & " OR I.Codigo_Socio_Mae IN " & inList & ") AND FK_IdentAluno IS NULL", 0)
                    ' Does the same for guardians, keeping their original FK_Profissao before it
                    ' is rewritten.
                    ExecuteSQL(SubsonicProviderHelpers.Ident, "INSERT INTO Tmp_D_EncarregadoEducacao_ProfissoesAlteradas (FK_EncarregadoEducacao, FK_Profissao) " & _
                                                              "SELECT PK_EncarregadoEducacao, E.FK_Profissao " & _
                                                              "FROM D_EncarregadoEducacao E LEFT JOIN Tmp_D_EncarregadoEducacao_ProfissoesAlteradas ON PK_EncarregadoEducacao = FK_EncarregadoEducacao " & _
                                                              "WHERE E.FK_Profissao IN " & inList & " AND FK_EncarregadoEducacao IS NULL", 0)
                    ' Archives each duplicate profession row with FK_ProfissaoMISIValido set to 0.
                    ' That value is replaced by the survivor's id further down. Rows already
                    ' archived are skipped through the anti-join.
                    ExecuteSQL(SubsonicProviderHelpers.Misi, "INSERT INTO Profissao_MISI_Apagada (FK_ProfissaoMISI, CodProf, Profissao, Classe_id, IDWingaN, IDWingaT, FK_ProfissaoMISIValido) " & _
                                                             "SELECT PK_ProfissaoMISI, P.CodProf, P.Profissao, P.Classe_id, P.IDWingaN, P.IDWingaT, 0 " & _
                                                             "FROM Profissao_MISI P LEFT JOIN Profissao_MISI_Apagada A ON P.PK_ProfissaoMISI = A.FK_ProfissaoMISI " & _
                                                             "WHERE A.FK_ProfissaoMISI IS NULL AND PK_ProfissaoMISI IN " & inList, 0)

                    ' {0} is the table, {1} the column, {2} the new id and {3} the old id. For the
                    ' pair 9 -> 4 the result is "UPDATE I_IdentAluno SET Codigo_Socio_Pai = 4
                    ' WHERE Codigo_Socio_Pai = 9; ".
                    Dim sqlModel As String = "UPDATE {0} SET {1} = {2} WHERE {1} = {3}; "
                    Dim sql As String = ""
                    Dim sqlMisi As String = ""
                    For Each item As KeyValuePair(Of Integer, Integer) In dic
                        sql &= String.Format(sqlModel, "I_IdentAluno", "Codigo_Socio_Pai", item.Value, item.Key)
                        sql &= String.Format(sqlModel, "I_IdentAluno", "Codigo_Socio_Mae", item.Value, item.Key)
                        sql &= String.Format(sqlModel, "D_EncarregadoEducacao", "FK_Profissao", item.Value, item.Key)
                        sqlMisi &= "UPDATE Profissao_MISI_Apagada SET FK_ProfissaoMISIValido = " & item.Value & " WHERE FK_ProfissaoMISI = " & item.Key & "; "
                    Next

                    ' Ident and Misi are separate providers, so each database gets its own batch.
                    ' These two calls pass 60000 as the last argument, while the other calls pass
                    ' 0.
                    If sql <> "" Then ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 60000)
                    If sqlMisi <> "" Then ExecuteSQL(SubsonicProviderHelpers.Misi, sqlMisi, 60000)

                    ' The delete must stay last. By this point every reference has been repointed
                    ' and every duplicate archived with its survivor id.
                    ExecuteSQL(SubsonicProviderHelpers.Misi, "DELETE FROM Profissao_Misi WHERE PK_ProfissaoMISI IN " & inList, 0)
                End If

            Catch ex As Exception
                EscreveLogErro("Ident - 2010.047", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Removes the control character CHAR(31) from the e-mail columns of students and
        ''' guardians. Only the rows that contain that character are touched.
        ''' </summary>
        Private Function Actualiza_2011_10_11_18_30_00() As Boolean
            Try
                Dim sql As String = ""
                ' {0} is the table, {1} the column, {2} the key column and {3} the key value. All
                ' three student e-mail columns are rewritten for a matching row. REPLACE leaves a
                ' column unchanged when the character is absent, so this is harmless.
                Dim sqlModel As String = "UPDATE {0} SET {1} = REPLACE({1}, CHAR(31), '') WHERE {2} = {3}; "
                Using rows As DataTable = GetDataSet(SubsonicProviderHelpers.Ident, "SELECT PK_IdentAluno FROM I_IdentAluno WHERE (CHARINDEX(CHAR(31), EMAIL) <> 0) OR (CHARINDEX(CHAR(31), EMAIL_Pai) <> 0) OR (CHARINDEX(CHAR(31), EMAIL_Mae) <> 0)").Tables(0)
                    For Each row As DataRow In rows.Rows
                        sql &= String.Format(sqlModel, "I_IdentAluno", "EMAIL", "PK_IdentAluno", row.Item("PK_IdentAluno"))
                        sql &= String.Format(sqlModel, "I_IdentAluno", "EMAIL_Pai", "PK_IdentAluno", row.Item("PK_IdentAluno"))
                        sql &= String.Format(sqlModel, "I_IdentAluno", "EMAIL_Mae", "PK_IdentAluno", row.Item("PK_IdentAluno"))
                    Next
                End Using
                ' Appends updates for guardians to the same batch, so both tables are cleaned in
                ' one ExecuteSQL call.
                Using rows As DataTable = GetDataSet(SubsonicProviderHelpers.Ident, "SELECT PK_EncarregadoEducacao FROM D_EncarregadoEducacao WHERE (CHARINDEX(CHAR(31), Email) <> 0)").Tables(0)
                    For Each row As DataRow In rows.Rows
                        sql &= String.Format(sqlModel, "D_EncarregadoEducacao", "Email", "PK_EncarregadoEducacao", row.Item("PK_EncarregadoEducacao"))
                    Next
                End Using
                If sql <> "" Then ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.048", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Creates D_AnoLectivoGrelha, adds the Activa flag to schools and updates several
        ''' management and SAE descriptions.
        ''' </summary>
        Private Function Actualiza_2011_10_26_14_30_00() As Boolean
            Try
                CriaTabela("D_AnoLectivoGrelha")
                CriaCampo("Activa", "D_EscolasAgrupamento", "BIT NULL")
                ' Only rows still NULL are set, which covers every row that existed before the
                ' column was added. Rows given a value later are not overwritten on a rerun.
                ExecuteSQL(SubsonicProviderHelpers.Ident, "UPDATE D_EscolasAgrupamento SET Activa = 1, ModifiedOn = GETDATE(), ModifiedBy = 'INOVAR-TRUNCATURA' WHERE Activa IS NULL", 0)
                ' These descriptions are matched by CodigoDAPP, and D_SAE is matched by its
                ' primary key.
                Dim str As String = "UPDATE D_OrgaoGestao SET Descricao = 'Diretor' WHERE CodigoDAPP = 9; "
                str &= "UPDATE D_OrgaoGestao SET Descricao = 'Diretor Executivo' WHERE CodigoDAPP = 2; "
                str &= "UPDATE D_OrgaoGestao SET Descricao = 'Diretor Pedagógico' WHERE CodigoDAPP = 8; "
                str &= "UPDATE D_OrgaoGestao SET Descricao = 'Diretor Técnico-Pedagógico' WHERE CodigoDAPP = 7; "
                str &= "UPDATE D_SAE SET Descricao = 'Diretor' WHERE PK_SAE = 3; "
                ExecuteSQL(SubsonicProviderHelpers.Ident, str, 0)
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.049", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Adds the column and turns it on for all existing rows. The IS NULL filter keeps values
        ''' that were already set.
        ''' </summary>
        Private Function Actualiza_2011_10_28_11_10_00() As Boolean
            Try
                CriaCampo("AutomatismoActivado", "D_AnoLectivoGrelha", "BIT NULL")
                ExecuteSQL(SubsonicProviderHelpers.Ident, "UPDATE D_AnoLectivoGrelha SET AutomatismoActivado = 1 WHERE AutomatismoActivado IS NULL", 0)
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.050", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Only creates the two tables. Any failure from CriaTabela is logged and reported as
        ''' False.
        ''' </summary>
        Private Function Actualiza_2011_10_31_15_00_00() As Boolean
            Try
                CriaTabela("F_Fornecedor")
                CriaTabela("F_FornecedorApagado")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.051", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Creates a single table, with the same error handling as the other steps.
        ''' </summary>
        Private Function Actualiza_2011_11_03_10_10_00() As Boolean
            Try
                CriaTabela("H_HorarioProfessor")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.052", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Creates a single table.
        ''' </summary>
        Private Function Actualiza_2011_11_16_15_40_00() As Boolean
            Try
                CriaTabela("S_SMSEnviado")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.053", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Creates the two tables.
        ''' </summary>
        Private Function Actualiza_2011_11_17_10_00_00() As Boolean
            Try
                CriaTabela("R_TipoRegisto")
                CriaTabela("R_RegistoDirectorTurma")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.054", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Rewrites four D_OrgaoGestao descriptions, matched here by PK_OrgaoGestao rather than by
        ''' CodigoDAPP, as one batch.
        ''' </summary>
        Private Function Actualiza_2011_12_21_18_20_00() As Boolean
            Try
                Dim sqlModel As String = "UPDATE D_OrgaoGestao SET Descricao = '{0}' WHERE PK_OrgaoGestao = {1}; "
                Dim sql As String = String.Format(sqlModel, "Diretor(a)", 2)
                sql &= String.Format(sqlModel, "Diretor(a) Executivo(a)", 4)
                sql &= String.Format(sqlModel, "Diretor(a) Pedagógico(a)", 5)
                sql &= String.Format(sqlModel, "Diretor(a) Técnico-Pedagógico(a)", 10)
                ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.055", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Creates the two tables.
        ''' </summary>
        Private Function Actualiza_2012_01_03_17_10_00() As Boolean
            Try
                CriaTabela("D_EquivEscalaoSIGE3")
                CriaTabela("D_EquivEscalaoSIGE3Escaloes")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.056", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Renames the three period-lock columns of D_AnoLectivo, then adds three new BIT lock
        ''' columns for the same three periods.
        ''' </summary>
        Private Function Actualiza_2012_01_06_09_50_00() As Boolean
            Try
                AlteraNomeCampoNaTabela("D_AnoLectivo", "BloquearPropostas1P", "BloquearNotas1P")
                AlteraNomeCampoNaTabela("D_AnoLectivo", "BloquearPropostas2P", "BloquearNotas2P")
                AlteraNomeCampoNaTabela("D_AnoLectivo", "BloquearPropostas3P", "BloquearNotas3P")
                CriaCampo("BloquearSinteses1P", "D_AnoLectivo", "BIT NULL")
                CriaCampo("BloquearSinteses2P", "D_AnoLectivo", "BIT NULL")
                CriaCampo("BloquearSinteses3P", "D_AnoLectivo", "BIT NULL")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.057", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Adds three DATETIME columns, then adds lesson slots 18 to 20 for every year and level
        ''' that already has slot 17.
        ''' </summary>
        Private Function Actualiza_2012_01_23_11_30_00() As Boolean
            Try
                CriaCampo("P1DataFimIntercalar", "D_AnoLectivo", "DATETIME NULL")
                CriaCampo("P2DataFimIntercalar", "D_AnoLectivo", "DATETIME NULL")
                CriaCampo("P3DataFimIntercalar", "D_AnoLectivo", "DATETIME NULL")

                ' If any slot from 18 to 20 already exists with level 0, the insertion is treated
                ' as done and skipped. The columns above are still created first.
                Dim sql As String = "SELECT PK_AnoLectivoTempoLectivo FROM D_AnoLectivoTempoLectivo WHERE Tempo BETWEEN 18 AND 20 AND FK_EscolaAgrupamentoNivelEnsino = 0"
                Dim rows As DataTable = GetDataSet(SubsonicProviderHelpers.Ident, sql).Tables(0)
                If rows.Rows.Count > 0 Then Return True

                ' Each distinct pair of year and level that has a slot 17 receives the three new
                ' slots.
                sql = "SELECT DISTINCT FK_AnoLectivo, FK_EscolaAgrupamentoNivelEnsino FROM D_AnoLectivoTempoLectivo WHERE Tempo = 17"
                rows = GetDataSet(SubsonicProviderHelpers.Ident, sql).Tables(0)

                sql = ""
                Dim sqlModel As String = ""
                ' Builds one template holding three INSERT statements. For a row with year 7 and
                ' level 0, it expands to inserts for Tempo 18, 19 and 20 with empty start and end
                ' times.
                For tempo As Integer = 18 To 20
                    sqlModel &= "INSERT INTO D_AnoLectivoTempoLectivo (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo, FK_EscolaAgrupamentoNivelEnsino) VALUES ({0}, " & tempo & ", '', '', {1}); "
                Next
                Dim j As Integer = 0
                For Each row As DataRow In rows.Rows
                    j += 1
                    sql &= String.Format(sqlModel, row.Item("FK_AnoLectivo"), row.Item("FK_EscolaAgrupamentoNivelEnsino"))
                    ' Flushes after every 25 rows, which is 75 inserts per ExecuteSQL call, and
                    ' then resets the counter and the buffer.
                    If j >= 25 Then
                        ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
                        j = 0
                        sql = ""
                    End If
                Next
                ' Sends the leftover rows that did not fill a whole batch of 25.
                If sql <> "" Then ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.058", ex.Message)
                Return False
            End Try
            Return True
        End Function

        Private Function Actualiza_2012_01_26_09_00_00() As Boolean
            Try
                ' Creates the two tables.
                CriaTabela("D_HabilitacoesCEFTipo5e6")
                CriaTabela("D_HabilitacoesCEFTipo5e6Notas")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.060", ex.Message)
                Return False
            End Try
            Return True
        End Function

        Private Function Actualiza_2012_01_27_14_35_00() As Boolean
            Try
                ' Deletes the discipline 9 grade rows whose 12th-year grade is empty or NULL. The
                ' subquery joins to the parent record so it can filter on it.
                ExecuteSQL(SubsonicProviderHelpers.Ident, "DELETE FROM D_HabilitacoesSecundarioNotas WHERE PK_HabilitacoesSecundarioNotas IN ( " & _
                                                          "SELECT PK_HabilitacoesSecundarioNotas FROM D_HabilitacoesSecundarioNotas " & _
                                                          "JOIN D_HabilitacoesSecundario ON FK_HabilitacoesSecundario = PK_HabilitacoesSecundario " & _
                                                          "WHERE FK_Disciplina = 9 AND (Nota12Ano = '' OR Nota12Ano IS NULL))", 0)
                ' Deletes the discipline 11 grade rows marked Transita10Ano = 1 whose 10th-year
                ' grade is an empty string. NULL grades do not match this filter.
                ExecuteSQL(SubsonicProviderHelpers.Ident, "DELETE FROM D_HabilitacoesSecundarioNotas WHERE PK_HabilitacoesSecundarioNotas IN ( " & _
                                                          "SELECT PK_HabilitacoesSecundarioNotas FROM D_HabilitacoesSecundario " & _
                                                          "JOIN D_HabilitacoesSecundarioNotas ON PK_HabilitacoesSecundario = FK_HabilitacoesSecundario " & _
                                                          "WHERE FK_Disciplina = 11 AND Transita10Ano = 1 AND Nota10Ano = '')", 0)
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.061", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Appends NumCC_Adicional from WinGA's IDENT table to OutroDocIdent for students with
        ''' document type 5, when the stored document equals the WinGA BI.
        ''' </summary>
        Private Function Actualiza_2012_02_15_12_15_00() As Boolean
            Try
                ' Probes the WinGA columns. If the query throws, the step returns True without
                ' logging and none of the work below runs.
                ExecuteSQL(SubsonicProviderHelpers.WinGA, "SELECT NumCC_Adicional, Numero FROM IDENT WHERE Numero = 1", 0)
            Catch
                Return True
            End Try

            Try
                ' If version 2010.062 is already registered in D_Versao, the step ends as
                ' successful without changing anything.
                Dim rows As DataTable = GetDataSet(SubsonicProviderHelpers.Ident, "SELECT * FROM D_Versao WHERE Versao = '2010.062'").Tables(0)
                If rows.Rows.Count > 0 Then Return True

                ' Loads the candidate students, whose process numbers are then used to limit the
                ' WinGA query.
                Dim sql As String = "select PK_IdentAluno, OutroDocIdent, NumeroProcesso from I_IdentAluno where ID_TipoDocIdent = 5"
                Dim rowsAlunos As DataTable = GetDataSet(SubsonicProviderHelpers.Ident, sql).Tables(0)
                Dim numerosDeProcesso As List(Of Integer) = rowsAlunos.Distinct(Of Integer)("NumeroProcesso")
                ' Loads only WinGA rows whose NumCC_Adicional is not blank, so students with no
                ' extra number find no match and are skipped.
                Dim rowsWinGA As DataTable = GetDataSet(SubsonicProviderHelpers.WinGA, "SELECT Numero, NumCC_Adicional, BI FROM IDENT WHERE NumCC_Adicional <> '' AND Numero IN " & BuildIN(numerosDeProcesso, "")).Tables(0)

                sql = ""
                For Each rowAluno As DataRow In rowsAlunos.Rows
                    Dim id As Integer = rowAluno.Item("PK_IdentAluno")
                    Dim outroDocIdent As String = TryGetValue(Of String)(rowAluno.Item("OutroDocIdent"), "")
                    Dim numeroProcesso As Integer = rowAluno.Item("NumeroProcesso")
                    ' Matches on Numero = NumeroProcesso. Only the first matching row is used.
                    Dim rowsResultados() As DataRow = rowsWinGA.Select("Numero = " & numeroProcesso)
                    If rowsResultados.Length = 0 Then Continue For

                    Dim numCCAdicional As String = rowsResultados(0).Try("NumCC_Adicional", "")
                    Dim bi As String = rowsResultados(0).Try("BI", "")

                    ' Values longer than 8 characters are left alone, and this also keeps an
                    ' already extended value from being extended twice. For example, an
                    ' OutroDocIdent of "12345678" equal to a BI of "12345678", with an extra
                    ' number of "9ZZ1", becomes "123456789ZZ1".
                    If outroDocIdent.Length > 8 Then Continue For
                    If outroDocIdent = bi Then sql &= "UPDATE I_IdentAluno SET OutroDocIdent = '" & Replace(outroDocIdent, "'", "''") & Replace(numCCAdicional, "'", "''") & "' WHERE PK_IdentAluno = " & id & "; "
                Next

                ' Every update goes in one batch, and the batch is sent only when at least one
                ' student qualified.
                If sql <> "" Then ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.062", ex.Message)
                Return False
            End Try

            Return True
        End Function

    End Class
End Namespace
