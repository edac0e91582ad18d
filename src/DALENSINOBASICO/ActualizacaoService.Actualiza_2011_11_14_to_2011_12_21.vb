' Holds a series of one-shot database upgrade steps for the ActualizacaoService partial class.
' Each is a private Boolean function that changes the schema or repairs data through shared
' helpers such as CriaCampo, EliminaCampo, CriaTabela, GetDataSet and ExecuteSQL. Every step runs
' inside a Try block: an exception is logged through EscreveLogErro with a step-specific code and
' turns into a False return, while completion returns True. Several steps add a new column, fill
' it from the old data, and only then drop the old column, so the source values are still readable
' while they are copied.
Imports System
Imports System.Linq
Imports Newtonsoft.Json
Imports System.Data
Imports System.Data.Common
Imports Subs = SubSonic
Imports ActualizacaoSql = LorroTix.SubSonicHelper.ActualizacaoSql
Imports System.ComponentModel.DataAnnotations.Schema
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.Web.Compilation
Imports System.Web
Imports LorroTix.SubSonicHelper
Imports LorroTix.SubSonicHelper.ConnString
Imports i9.Services
Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Replaces the FK_TempoLectivo reference in P_SumariosActividadesNaoLectivas with a plain
    ''' TempoLectivo integer, copied from the Tempo column of the referenced
    ''' D_AnoLectivoTempoLectivo row.
    ''' </summary>
    Private Function Actualiza_2011_11_14_11_35_00() As Boolean
        Try
            ' The whole migration is skipped once TempoLectivo exists, so running the step again
            ' changes nothing.
            If VerificaExisteCampoTabela("P_SumariosActividadesNaoLectivas", "TempoLectivo") = False Then
                CriaCampo("TempoLectivo", "P_SumariosActividadesNaoLectivas", "INT NULL")
                ' Copia os campos para o novo campo
                Using dataTableSumariosActivNaoLect As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico, "SELECT PK_SumarioActividadeNaoLectiva, FK_TempoLectivo FROM P_SumariosActividadesNaoLectivas").Tables(0)
                    ' Reads the lookup rows through the Ident provider, while the summaries are
                    ' read and updated through Basico. Only the distinct FK_TempoLectivo values
                    ' found in the summaries go into the IN list.
                    Dim dataTableTempoLectivo As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Ident, "SELECT PK_AnoLectivoTempoLectivo, Tempo FROM D_AnoLectivoTempoLectivo WHERE PK_AnoLectivoTempoLectivo IN " & BuildIN(InovarMais.Core.Extensions.Data.DataTables.Distinct(Of Integer)(dataTableSumariosActivNaoLect, "FK_TempoLectivo"), "")).Tables(0)
                    Dim querySqlUpdate As String = ""
                    Dim contadorLinhasUpdate As Integer = 0
                    For Each dtRow As DataRow In dataTableSumariosActivNaoLect.Rows
                        ' Falls back to 1 when the foreign key matches no lookup row, because the
                        ' update below still runs for that summary.
                        Dim tempoLectivo As Integer = 1
                        ' Looks up the tempo in the in-memory DataTable with a filter expression,
                        ' so no extra query is sent for each summary.
                        Dim arrayRows As DataRow() = dataTableTempoLectivo.Select("PK_AnoLectivoTempoLectivo = " & dtRow("FK_TempoLectivo"))
                        contadorLinhasUpdate += 1
                        If arrayRows.Length > 0 Then tempoLectivo = CType(arrayRows(0)("Tempo"), Integer)
                        ' The counter is bumped before this check, and it is reset after the
                        ' current row was already counted. For 120 rows, the first flush sends 50
                        ' statements, the next sends rows 51 to 101 (51 statements), and the final
                        ' flush sends the remaining 19.
                        If contadorLinhasUpdate > 50 Then
                            ExecuteSQL(SubsonicProviderHelpers.Basico, querySqlUpdate, 0)
                            querySqlUpdate = ""
                            contadorLinhasUpdate = 0
                        End If
                        ' Each statement also stamps ModifiedBy and ModifiedOn. Statements are
                        ' joined with semicolons so that a whole batch goes out in one ExecuteSQL
                        ' call.
                        querySqlUpdate &= "UPDATE P_SumariosActividadesNaoLectivas SET " & _
                                          "TempoLectivo = " & tempoLectivo & ", " & _
                                          "ModifiedBy = 'INOVAR-MIRETEC v2010.134 PreCicloUm', " & _
                                          "ModifiedOn = GETDATE() " & _
                                          "WHERE PK_SumarioActividadeNaoLectiva = " & dtRow("PK_SumarioActividadeNaoLectiva") & "; "
                    Next
                    ' Sends the last partial batch. When the table has no rows, nothing is
                    ' executed.
                    If querySqlUpdate <> "" Then ExecuteSQL(SubsonicProviderHelpers.Basico, querySqlUpdate, 0)
                End Using
                ' Dropped only after every value has been copied, because the lookup above reads
                ' FK_TempoLectivo.
                EliminaCampo("FK_TempoLectivo", "P_SumariosActividadesNaoLectivas")
            End If
        Catch ex As Exception
            ' Each step logs under its own code, so a failure can be traced to the step that
            ' raised it.
            EscreveLogErro("2010.134", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds two tables. P_ProfessorTesteNota is then changed by the step that follows.
    ''' </summary>
    Private Function Actualiza_2011_11_17_14_50_00() As Boolean
        Try
            CriaTabela("P_ProfessorTeste")
            CriaTabela("P_ProfessorTesteNota")
        Catch ex As Exception
            EscreveLogErro("2010.136", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_11_26_13_25_00() As Boolean
        Try
            ' Removes a column from the P_ProfessorTesteNota table created by the previous step.
            EliminaCampo("FK_TabelaAvaliacaoQuantitativaQualitativa", "P_ProfessorTesteNota")
        Catch ex As Exception
            EscreveLogErro("2010.137", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_12_01_12_00_00() As Boolean
        Try
            ' Adds a nullable bit flag to M_MatriculaComportamentoAluno.
            CriaCampo("DisponivelParaEE", "M_MatriculaComportamentoAluno", "BIT NULL")
            ' Backfills the new flag with 0, so existing rows read as false rather than NULL. Rows
            ' that already hold a value are left alone.
            ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE M_MatriculaComportamentoAluno SET DisponivelParaEE = 0 WHERE DisponivelParaEE IS NULL", 0)
            ' Unrelated to the flag: drops FK_Escola from M_RegistoDisciplinar. The next step
            ' drops more columns from the same table.
            EliminaCampo("FK_Escola", "M_RegistoDisciplinar")
        Catch ex As Exception
            EscreveLogErro("2010.138", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Drops two more columns from M_RegistoDisciplinar, then removes duplicate enrolment lines for
    ''' one discipline in the 2011 school year, keeping only the newest line of each enrolment.
    ''' </summary>
    Private Function Actualiza_2011_12_02_12_30_00() As Boolean
        Try
            EliminaCampo("FK_Aluno", "M_RegistoDisciplinar")
            EliminaCampo("FK_Turma", "M_RegistoDisciplinar")

            ' Finds enrolments whose grouping holds more than one joined row for discipline 12,
            ' named 'Educação Moral e Religiosa', in years 14, 15 or 16 of AnoLectivo 2011. HAVING
            ' applies these filters after grouping, and the count over each group detects the
            ' duplicates.
            Dim dataTableList As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico, "Select PK_Matricula from M_Matricula join M_LinhaMatricula on PK_Matricula = FK_Matricula join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno join M_OfertaCurricular on FK_OfertaCurricular = PK_OfertaCurricular join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular join C_Disciplina ON C_MatrizCurricular.Fk_Disciplina = Pk_Disciplina join M_Turma on M_OfertaCurricular.FK_Turma = PK_Turma group by PK_Matricula, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_Aluno, FK_Ano, AnoLectivo, C_Disciplina.NomeExtenso having FK_Ano in (14, 15, 16) and FK_Disciplina = 12 and AnoLectivo = 2011 and C_Disciplina.NomeExtenso = 'Educação Moral e Religiosa' and count(fk_aluno) > 1 order by FK_Aluno, PK_Matricula ").Tables(0)
            For Each row As DataRow In dataTableList.Rows
                Dim pkMatricula As Integer = row("Pk_Matricula")
                ' Lists that enrolment's lines for discipline 12 with CreatedOn descending, so the
                ' newest line comes first. This query does not filter on FK_GrupoOpcaoDisciplinar,
                ' so duplicates across option groups are also merged.
                Dim dataTableEmr As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico, "select PK_Matricula, FK_Aluno, FK_Disciplina, FK_GrupoOpcaoDisciplinar, M_LinhaMatricula.CreatedOn, M_LinhaMatricula.CreatedBy, pk_linhamatricula, M_LinhaMatricula.ModifiedOn, M_LinhaMatricula.ModifiedBy from M_Matricula join M_LinhaMatricula on PK_Matricula = FK_Matricula join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno join M_OfertaCurricular on FK_OfertaCurricular = PK_OfertaCurricular join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular join M_Turma on M_OfertaCurricular.FK_Turma = PK_Turma where PK_Matricula = " & pkMatricula & " And AnoLectivo = 2011 And FK_Disciplina = 12 order by FK_Aluno, PK_Matricula, M_LinhaMatricula.CreatedOn DESC ").Tables(0)
                ' False only for the first row. That row, the newest line, is kept and every later
                ' row is deleted. If an enrolment appears in several result rows, later passes
                ' find only the surviving line and delete nothing.
                Dim eraUsado As Boolean = False
                For Each rowLinha As DataRow In dataTableEmr.Rows
                    If eraUsado Then
                        ExecuteSQL(SubsonicProviderHelpers.Basico, "delete from m_linhamatricula where pk_linhamatricula = " & CType(rowLinha("pk_linhamatricula"), Integer), 0)
                    End If
                    eraUsado = True
                Next
            Next
        Catch ex As Exception
            EscreveLogErro("2010.139", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Ensures that evaluation type 2 has a row for each value from "0" to "20", and that each of
    ''' those rows is linked to FK_NivelEnsino 5.
    ''' </summary>
    Private Function Actualiza_2011_12_07_15_30_00() As Boolean
        Try
            ' Explicit PKs start at 101. If rows already exist between 101 and 199, the highest
            ' such PK plus one is used instead.
            Dim pkTeav As Integer = 101
            Dim querySql As String = "SELECT PK_TabelaAvaliacaoQuantitativaQualitativa FROM D_TabelaAvaliacaoQuantitativaQualitativa WHERE PK_TabelaAvaliacaoQuantitativaQualitativa > 100 AND PK_TabelaAvaliacaoQuantitativaQualitativa < 200 ORDER BY PK_TabelaAvaliacaoQuantitativaQualitativa"
            Dim dataTableLastTeav As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, querySql).Tables(0)
            If dataTableLastTeav.Rows.Count > 0 Then pkTeav = CType(dataTableLastTeav.Rows(dataTableLastTeav.Rows.Count - 1)(0), Integer) + 1
            ' Covers 21 levels. numPositivo marks values 10 to 20 as positive, so level 9 gets
            ' NotaPositiva 0 and level 10 gets 1.
            For numNivel As Integer = 0 To 20
                Dim numPositivo As Integer = 0
                If numNivel > 9 Then numPositivo = 1
                ' Matches on Valor as text, because Valor is stored as a quoted string such as
                ' '7'.
                querySql = "SELECT PK_TabelaAvaliacaoQuantitativaQualitativa FROM D_TabelaAvaliacaoQuantitativaQualitativa WHERE FK_TipoAvaliacao = 2 AND Valor = '" & numNivel & "' GROUP BY PK_TabelaAvaliacaoQuantitativaQualitativa"
                Dim dataTableCheckTeav As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, querySql).Tables(0)
                If dataTableCheckTeav.Rows.Count = 0 Then
                    ' IDENTITY_INSERT has to be switched on within the same batch for the explicit
                    ' pkTeav to be accepted. It is switched off again right after the insert.
                    querySql = "SET IDENTITY_INSERT D_TabelaAvaliacaoQuantitativaQualitativa ON;"
                    querySql &= "INSERT INTO D_TabelaAvaliacaoQuantitativaQualitativa (PK_TabelaAvaliacaoQuantitativaQualitativa, Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, NotaPositiva, Activo) VALUES (" & pkTeav & " ,'" & numNivel & "', '', 2, 1, GETDATE(), 'AuxCriacaoAvalicoes', GETDATE(), 'AuxCriacaoAvalicoes', " & numPositivo & ", 1); "
                    querySql &= "SET IDENTITY_INSERT D_TabelaAvaliacaoQuantitativaQualitativa OFF;"
                    ExecuteSQL(SubsonicProviderHelpers.Basico, querySql, 0)
                Else
                    ' When the value already exists, its own key replaces pkTeav. The link check
                    ' below then targets that row, and numbering for the next new value continues
                    ' from this key plus one.
                    pkTeav = CType(dataTableCheckTeav.Rows(0)("PK_TabelaAvaliacaoQuantitativaQualitativa"), Integer)
                End If
                ' Checks whether the grade row, new or existing, is already linked to
                ' FK_NivelEnsino 5, so no duplicate link is created.
                querySql = "SELECT PK_AvaliacaoQualitativaNivelEnsino FROM D_AvaliacaoQualitativaNivelEnsino WHERE FK_TabelaAvaliacaoQuantitativaQualitativa = " & pkTeav & " AND FK_NivelEnsino = 5 GROUP BY PK_AvaliacaoQualitativaNivelEnsino"
                Dim dataTableCheckNivelEnsinoTeav As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, querySql).Tables(0)
                If dataTableCheckNivelEnsinoTeav.Rows.Count = 0 Then
                    querySql = "INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_TabelaAvaliacaoQuantitativaQualitativa, FK_NivelEnsino, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                    querySql &= "VALUES (" & pkTeav & ", 5, GETDATE(), 'AuxCriacaoAvalicoes', GETDATE(), 'AuxCriacaoAvalicoes')"
                    ExecuteSQL(SubsonicProviderHelpers.Basico, querySql, 0)
                    ' Both branches advance pkTeav. The next level therefore gets the following
                    ' key whether or not a link was inserted.
                    pkTeav += 1
                Else
                    pkTeav += 1
                End If
            Next
            Return True
        Catch ex As Exception
            EscreveLogErro("2010.140", ex.Message)
            Return False
        End Try
    End Function

    Private Function Actualiza_2011_12_09_15_10_00() As Boolean
        Try
            ' Adds the C_ParametroSecundario table.
            CriaTabela("C_ParametroSecundario")
        Catch ex As Exception
            EscreveLogErro("2010.141", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_12_10_09_00_00() As Boolean
        Try
            CriaTabela("C_ConfiguracaoGraficosSecundario")
            ' Renames two tables, so later code refers to them by their shorter names.
            AlteraNomeTabela("P_PrevistasDadasSegTerCiclo", "P_PrevistasDadas")
            AlteraNomeTabela("P_PrevistasDadasSegTerCicloIntercalares", "P_PrevistasDadasIntercalares")
            ' The backfill to 0 runs only when CriaCampo returns True. When it returns False,
            ' existing values in D_Configuracao are left untouched.
            If CriaCampo("PDAsPriCicloPorDisciplina", "D_Configuracao", "BIT NULL") Then ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE D_Configuracao SET PDAsPriCicloPorDisciplina = 0", 0)
            ' Uses the T-SQL UPDATE … FROM … JOIN form to filter matrix rows by the course's
            ' FK_NivelEnsino. Categoria is cleared for disciplines 11 and 12 at level 5.
            ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE C_MatrizCurricular SET Categoria = '', ModifiedBy = 'INOVAR-MIRETEC v2010.142 PreCicloUm', ModifiedOn = GETDATE() FROM C_MatrizCurricular JOIN C_Curso ON FK_Curso = PK_Curso WHERE FK_NivelEnsino = 5 AND FK_Disciplina IN (11, 12)", 0)
        Catch ex As Exception
            EscreveLogErro("2010.142", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_12_12_09_00_00() As Boolean
        Try
            CriaTabela("P_CalendarioReunioesOrdemTrabalho")
            ' Adds a nullable bit column to P_CalendarioReunioes, beside the new agenda table
            ' created above.
            CriaCampo("Encerrada", "P_CalendarioReunioes", "BIT NULL")
            CriaCampo("FK_CalendarioReunioes", "M_EquipaPedagogicaActas", "INT NULL")
            ' Existing acts get FK_CalendarioReunioes = 0 instead of NULL. Rows that already point
            ' at a meeting are unchanged.
            ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE M_EquipaPedagogicaActas SET FK_CalendarioReunioes = 0, ModifiedOn = GETDATE(), ModifiedBy = 'INOVAR v2010.143 PreCicloUm' WHERE FK_CalendarioReunioes IS NULL", 0)
        Catch ex As Exception
            EscreveLogErro("2010.143", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds discipline 379 and gives each course with Codigo_Interno 200 to 203 a curricular matrix
    ''' entry and a distribution for it.
    ''' </summary>
    Private Function Actualiza_2011_12_13_14_20_00() As Boolean

        Try
            Dim dds_paramentroscurso As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, _
            "SELECT * FROM C_Disciplina " & _
            "WHERE Pk_Disciplina = 379")
            ' Everything runs only while discipline 379 is absent, so a repeated run does not
            ' duplicate the matrices.
            If dds_paramentroscurso.Tables(0).Rows.Count = 0 Then
                CriaNovasDisciplinas(379, "Português Língua Não Materna", "PLNM", "P.L.N.M.", 1)

                ' BETWEEN is inclusive, so courses with codes 200, 201, 202 and 203 are all
                ' selected.
                Dim ddt_cursos As Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico,
                                "SELECT * FROM C_Curso WHERE Codigo_Interno BETWEEN 200 AND 203").Tables(0)
                For Each row As Data.DataRow In ddt_cursos.Rows
                    Dim cu As Integer = row("Pk_Curso")
                    ' The key returned for the new matrix row is passed on to CriaDistribuicaoSec,
                    ' so the distribution is attached to that matrix entry.
                    Dim mc As Integer = CriaMatrizSecundario(cu, 379, 0, "Geral", 3, 0)
                    CriaDistribuicaoSec(mc, True, 1, 4, 4, 4)
                Next
            End If
        Catch ex As Exception
            EscreveLogErro("2010.144", ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Removes duplicate enrolment lines for discipline 186 ('Física e Química A') in the 2011
    ''' school year, keeping one line for each enrolment.
    ''' </summary>
    Private Function Actualiza_2011_12_17_11_30_00() As Boolean

        Try
            Dim dataQuerry As String
            dataQuerry = "Select PK_Matricula, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_Aluno, FK_Ano, AnoLectivo, C_Disciplina.NomeExtenso "
            dataQuerry += "from M_Matricula "
            dataQuerry += "join M_LinhaMatricula on PK_Matricula = FK_Matricula "
            dataQuerry += "join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno "
            dataQuerry += "join M_OfertaCurricular on FK_OfertaCurricular = PK_OfertaCurricular "
            dataQuerry += "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular "
            dataQuerry += "join C_Disciplina ON C_MatrizCurricular.Fk_Disciplina = Pk_Disciplina "
            dataQuerry += "join M_Turma on M_OfertaCurricular.FK_Turma = PK_Turma "
            dataQuerry += "group by PK_Matricula, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_Aluno, FK_Ano, AnoLectivo, C_Disciplina.NomeExtenso "
            ' COUNT(pk_matricula) > 1 picks the groups where the enrolment is joined to more than
            ' one row for this discipline.
            dataQuerry += "having FK_Ano in (14, 15, 16) and FK_Disciplina = 186 AND NomeExtenso = 'Física e Química A' and AnoLectivo = 2011 and COUNT(pk_matricula) > 1 "
            dataQuerry += "order by FK_Aluno, PK_Matricula "

            Dim dataTableList As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico, dataQuerry).Tables(0)
            For Each row As DataRow In dataTableList.Rows
                Dim pkMatricula As Integer = row("Pk_Matricula")

                ' The inner join with M_LinhaMatriculaNotas leaves out lines that have no grades.
                ' Such lines are never returned here, so they are never deleted.
                dataQuerry = "select Pk_LinhaMatricula, Pk_LinhaMatriculaNota "
                dataQuerry += "from M_LinhaMatricula "
                dataQuerry += "join M_LinhaMatriculaNotas on PK_LinhaMatricula = FK_LinhaMatricula "
                dataQuerry += "join m_ofertaturno on fk_ofertaturno = pk_ofertaturno "
                dataQuerry += "join m_ofertacurricular on fk_ofertacurricular = pk_ofertacurricular "
                dataQuerry += "join c_matrizcurricular on fk_matrizcurricular = pk_matrizcurricular "
                dataQuerry += "where FK_Matricula = " & pkMatricula & " and fk_disciplina = 186"

                Dim dataTableFQMatriculas As Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico, dataQuerry).Tables(0)

                ' 0 means that no line has been kept yet. The first row's line becomes the one to
                ' keep.
                Dim guarda As Integer = 0
                ' Acts only when more than one row comes back. A single graded line is left alone.
                If dataTableFQMatriculas.Rows.Count > 1 Then
                    ' Keeps the line from the first row and deletes every other line found in the
                    ' following rows. Because of the join with M_LinhaMatriculaNotas, there is one row per
                    ' grade, not one per line.
                    For Each linhaRow In dataTableFQMatriculas.Rows

                        Dim pkLinhaMatricula As Integer = linhaRow("Pk_LinhaMatricula")
                        If guarda = 0 Then
                            guarda = pkLinhaMatricula
                        ElseIf pkLinhaMatricula <> guarda Then
                            ' Example: rows (L1,N1), (L1,N2), (L2,N3) keep L1 and delete L2. The
                            ' query has no ORDER BY, so which line is kept depends on the order
                            ' the database returns. A line with several grades is deleted again
                            ' for each of its extra rows, and those later deletes affect nothing.
                            ExecuteSQL(SubsonicProviderHelpers.Basico, "DELETE FROM M_LinhaMatricula WHERE Pk_LinhaMatricula = " & pkLinhaMatricula, 0)

                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            EscreveLogErro("2010.145", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_12_19_14_35_00() As Boolean
        Try
            ' Widens both agenda text columns to VARCHAR(8000), the largest fixed length for a
            ' VARCHAR in SQL Server.
            AlterarTamanhoCampoNaTabela("P_CalendarioReunioesOrdemTrabalho", "OrdemTrabalho", "VARCHAR(8000) NULL")
            AlterarTamanhoCampoNaTabela("M_EquipaPedagogicaActasOrdemTrabalhos", "OrdemTrabalhos", "VARCHAR(8000) NULL")
        Catch ex As Exception
            EscreveLogErro("2010.146", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_12_20_18_00_00() As Boolean
        Try
            Dim query As String
            ' First renames the 'Específica' category to 'Tecnológica' for courses with codes 204
            ' to 213. The updates that follow then set specific course and discipline pairs to
            ' 'Cientifica', so a row matched by both ends up as 'Cientifica'.
            query = "UPDATE C_MatrizCurricular SET Categoria = 'Tecnológica' WHERE PK_MatrizCurricular IN ( "
            query &= "SELECT PK_MatrizCurricular "
            query &= "FROM C_Curso "
            query &= "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso "
            query &= "WHERE (Codigo_Interno BETWEEN 204 AND 213 ) AND (Categoria = 'Específica'));"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

            ' Each of the following updates pairs one course code or a few course codes with two
            ' discipline keys, for example course 204 with disciplines 221 and 222.
            query = "UPDATE C_MatrizCurricular SET Categoria = 'Cientifica' "
            query &= "WHERE PK_MatrizCurricular IN ( "
            query &= "SELECT PK_MatrizCurricular "
            query &= "FROM C_Curso "
            query &= "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso "
            query &= "WHERE Codigo_Interno = 204 AND FK_Disciplina IN (221, 222));"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

            query = "UPDATE C_MatrizCurricular SET Categoria = 'Cientifica' "
            query &= "WHERE PK_MatrizCurricular IN ( "
            query &= "SELECT PK_MatrizCurricular "
            query &= "FROM C_Curso "
            query &= "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso "
            query &= "WHERE Codigo_Interno = 205 AND FK_Disciplina IN (229, 230));"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

            query = "UPDATE C_MatrizCurricular SET Categoria = 'Cientifica' "
            query &= "WHERE PK_MatrizCurricular IN ( "
            query &= "SELECT PK_MatrizCurricular "
            query &= "FROM C_Curso "
            query &= "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso "
            query &= "WHERE Codigo_Interno = 206 AND FK_Disciplina IN (215, 236));"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

            query = "UPDATE C_MatrizCurricular SET Categoria = 'Cientifica' "
            query &= "WHERE PK_MatrizCurricular IN ( "
            query &= "SELECT PK_MatrizCurricular "
            query &= "FROM C_Curso "
            query &= "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso "
            ' Discipline 215 appears for courses 206 to 209 and again for 212 and 213, so one
            ' discipline can fall in the 'Cientifica' category in several courses.
            query &= "WHERE Codigo_Interno IN (207, 208, 209) AND FK_Disciplina IN (215, 241));"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

            query = "UPDATE C_MatrizCurricular SET Categoria = 'Cientifica' "
            query &= "WHERE PK_MatrizCurricular IN ( "
            query &= "SELECT PK_MatrizCurricular "
            query &= "FROM C_Curso "
            query &= "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso "
            query &= "WHERE Codigo_Interno IN (210, 211) AND FK_Disciplina IN (259, 260));"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

            query = "UPDATE C_MatrizCurricular SET Categoria = 'Cientifica' "
            query &= "WHERE PK_MatrizCurricular IN ( "
            query &= "SELECT PK_MatrizCurricular "
            query &= "FROM C_Curso "
            query &= "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso "
            query &= "WHERE Codigo_Interno IN (212, 213) AND FK_Disciplina IN (215, 270));"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)
        Catch ex As Exception
            EscreveLogErro("2010.147", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_12_21_15_00_00() As Boolean
        Try
            ' Creates the P_CalendarioMomento lookup table. Then, in two tables, the decimal
            ' Momento column is replaced by a foreign key to it.
            CriaTabela("P_CalendarioMomento")

            ' The new column is added before the Momento check, so it exists even when there is no
            ' Momento value to convert.
            CriaCampo("Fk_CalendarioMomento", "P_CalendarioReunioes", "INT")
            If VerificaExisteCampoTabela("P_CalendarioReunioes", "Momento") Then
                ' Maps each Momento value to Momento × 2: 0.5 becomes 1, 1.5 becomes 3, and 3
                ' becomes 6. Rows with any other Momento value are not touched by these updates.
                Dim dataQuery As String = "UPDATE P_CalendarioReunioes SET Fk_CalendarioMomento = 1 WHERE Momento = 0.5; "
                dataQuery &= "UPDATE P_CalendarioReunioes SET Fk_CalendarioMomento = 2 WHERE Momento = 1; "
                dataQuery &= "UPDATE P_CalendarioReunioes SET Fk_CalendarioMomento = 3 WHERE Momento = 1.5; "
                dataQuery &= "UPDATE P_CalendarioReunioes SET Fk_CalendarioMomento = 4 WHERE Momento = 2; "
                dataQuery &= "UPDATE P_CalendarioReunioes SET Fk_CalendarioMomento = 5 WHERE Momento = 2.5; "
                dataQuery &= "UPDATE P_CalendarioReunioes SET Fk_CalendarioMomento = 6 WHERE Momento = 3;"
                ExecuteSQL(SubsonicProviderHelpers.Basico, dataQuery, 0)

                ' Momento is dropped only after the mapping statements have run, because they read
                ' it.
                EliminaCampo("Momento", "P_CalendarioReunioes")
            End If

            ' Repeats the same add, map and drop sequence for the meeting agenda table.
            CriaCampo("Fk_CalendarioMomento", "P_CalendarioReunioesOrdemTrabalho", "INT")
            If VerificaExisteCampoTabela("P_CalendarioReunioesOrdemTrabalho", "Momento") Then
                Dim dataQuery As String = "UPDATE P_CalendarioReunioesOrdemTrabalho SET Fk_CalendarioMomento = 1 WHERE Momento = 0.5; "
                dataQuery &= "UPDATE P_CalendarioReunioesOrdemTrabalho SET Fk_CalendarioMomento = 2 WHERE Momento = 1; "
                dataQuery &= "UPDATE P_CalendarioReunioesOrdemTrabalho SET Fk_CalendarioMomento = 3 WHERE Momento = 1.5; "
                dataQuery &= "UPDATE P_CalendarioReunioesOrdemTrabalho SET Fk_CalendarioMomento = 4 WHERE Momento = 2; "
                dataQuery &= "UPDATE P_CalendarioReunioesOrdemTrabalho SET Fk_CalendarioMomento = 5 WHERE Momento = 2.5; "
                dataQuery &= "UPDATE P_CalendarioReunioesOrdemTrabalho SET Fk_CalendarioMomento = 6 WHERE Momento = 3;"
                ExecuteSQL(SubsonicProviderHelpers.Basico, dataQuery, 0)

                EliminaCampo("Momento", "P_CalendarioReunioesOrdemTrabalho")
            End If

        Catch ex As Exception
            ' Because the second table is handled after the first, a failure there leaves
            ' P_CalendarioReunioes already converted when False is returned.
            EscreveLogErro("2010.148", ex.Message)
            Return False
        End Try
        Return True
    End Function
End Class
End Namespace
