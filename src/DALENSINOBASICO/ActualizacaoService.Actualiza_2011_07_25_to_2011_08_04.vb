' Holds one group of database upgrade steps for the update service, each a private method that
' creates tables or columns or corrects data. Every step except one catches any exception, logs it
' under its own code with EscreveLogErro and returns False, or returns True otherwise. The
' 2011-07-29 17:10 step is a Sub with no Try, so its errors reach the caller. That step builds a
' per-class period table (D_TempoLectivoTurma) from the per-year period templates, repoints seven
' columns to the new rows and renames those columns. The 2011-08-02 step reads the rows it
' created, so it needs that step to have run first.
Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    Private Function Actualiza_2011_07_25_9_50_00() As Boolean
        Try
            CriaTabela("C_TipoAvaliacaoSecundario")
            ' Adds the column with type INT and no NULL clause, unlike the SMTP columns below,
            ' which are all created as nullable.
            CriaCampo("FK_Avaliacao", "M_LinhaMatriculaNotasSecundario", "INT")
        Catch ex As Exception
            EscreveLogErro("2010.095", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_07_26_15_25_00() As Boolean
        Try
            CriaCampo("PortaSMTP", "D_Configuracao", "VARCHAR(50) NULL")
            CriaCampo("SMTPEnableSSL", "D_Configuracao", "BIT NULL")
            CriaCampo("SMTPUseDefaultCredentials", "D_Configuracao", "BIT NULL")
            CriaCampo("MostraConfigSMTP", "D_Configuracao", "BIT NULL")
        Catch ex As Exception
            EscreveLogErro("2010.096", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_07_28_10_00_00() As Boolean
        Try
            ' Removes curricular distribution rows for courses at FK_NivelEnsino 5 whose FK_Ano is
            ' outside 14, 15 and 16. Rows for the other levels are not touched.
            Dim sqlApagar As String = "DELETE C_DistribuicaoCurricular FROM C_DistribuicaoCurricular INNER JOIN C_MatrizCurricular ON C_DistribuicaoCurricular.FK_MatrizCurricular = PK_MatrizCurricular INNER JOIN C_Curso ON FK_Curso = PK_Curso WHERE (FK_Ano NOT IN (14,15,16) AND FK_NivelEnsino = 5)"
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlApagar, 0)
            ' In SQL Server, style 105 formats only the date (dd-mm-yyyy) and style 108 only the
            ' time (hh:mi:ss). Converting through text with style 105 and back therefore drops the
            ' time: 2011-07-20 14:35:00 becomes '20-07-2011' and then 2011-07-20 00:00:00. The
            ' WHERE clause limits the update to rows that carry a time, so rows already at
            ' midnight keep their ModifiedOn.
            Dim sqlTruncar As String = "UPDATE {0} SET DataSumario = CONVERT(DATETIME, CONVERT(VARCHAR, DataSumario, 105), 105), ModifiedBy = 'INOVAR-TRUNCATURA', ModifiedOn = GETDATE() WHERE CONVERT(VARCHAR, DataSumario, 108) <> '00:00:00'"
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(sqlTruncar, "P_ProfessorSumario"), 0)
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(sqlTruncar, "P_SumarioApoio"), 0)
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(sqlTruncar, "P_SumariosNaoIntegrados"), 0)
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(sqlTruncar, "P_SumariosActividadesNaoLectivas"), 0)
        Catch ex As Exception
            EscreveLogErro("2010.097", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_07_29_11_00_00() As Boolean
        Try
            CriaTabela("D_InteracaoSIGELOG")
            CriaTabela("D_InteracaoSIGELOGEscolas")
        Catch ex As Exception
            EscreveLogErro("2010.098", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Sub Actualiza_2011_07_29_17_10_00()
        ' Returns at once when the table already exists, so a second run changes nothing. Skipping
        ' this check would duplicate the period rows and shift the keys again.
        If VerificaExisteTabela("D_TempoLectivoTurma", "") Then Return
        CriaTabela("D_TempoLectivoTurma")
        Dim sqlModelo As String = "INSERT INTO D_TempoLectivoTurma (Tempo, HoraInicio, HoraTermo, FK_Turma) VALUES ({0}, '{1}', '{2}', {3}); "
        Dim sql As String = ""
        Dim dtAnos As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, "SELECT PK_AnoLectivo, Ano FROM D_AnoLectivo ORDER BY Ano").Tables(0)
        Dim dtEscolasNivel As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, "SELECT PK_EscolasAgrupamentoNivelEnsino, FK_EscolaAgrupamento, FK_NivelEnsino FROM D_EscolasAgrupamentoNivelEnsino").Tables(0)
        ' Lists each class with its school, level and school year, taking the level from the
        ' course of its curricular offer. A class offered under courses of more than one level
        ' appears once for each level.
        Dim dtTurmas As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT DISTINCT FK_NivelEnsino, PK_Turma, T.FK_Escola, AnoLectivo FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso JOIN M_OfertaCurricular ON PK_MatrizCurricular = FK_MatrizCurricular JOIN M_Turma T ON FK_Turma = PK_Turma").Tables(0)

        For Each rowAno As DataRow In dtAnos.Rows
            sql = ""
            ' Loads the period template rows of this school year. These are kept per
            ' school-and-level entry, and only rows with a positive entry key are loaded.
            Dim dtTempos As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, "SELECT * FROM D_AnoLectivoTempoLectivo WHERE FK_AnoLectivo = " & rowAno("PK_AnoLectivo") & " AND FK_EscolaAgrupamentoNivelEnsino > 0").Tables(0)
            For Each rowTurma As DataRow In dtTurmas.Select("AnoLectivo = " & rowAno("Ano"))
                Dim rowsEscola As DataRow() = dtEscolasNivel.Select("FK_EscolaAgrupamento = " & rowTurma("FK_Escola") & " AND FK_NivelEnsino = " & rowTurma("FK_NivelEnsino"))
                ' Skips classes whose school and level pair has no entry in
                ' D_EscolasAgrupamentoNivelEnsino. These classes get no period rows.
                If rowsEscola.Length = 0 Then Continue For
                ' Each class always gets 17 rows, numbered 1 to 17. When the template has no row
                ' for a number, the hours are stored as empty strings. The 2011-08-02 step looks
                ' for classes whose 17 rows are all empty.
                For tempo As Integer = 1 To 17
                    Dim rowsTempo As DataRow() = dtTempos.Select("Tempo = " & CStr(tempo) & "AND FK_EscolaAgrupamentoNivelEnsino = " & rowsEscola(0)("PK_EscolasAgrupamentoNivelEnsino"))
                    Dim horaInicio As String = ""
                    Dim horaTermo As String = ""
                    If rowsTempo.Length > 0 Then
                        horaInicio = CStr(rowsTempo(0)("HoraInicio")).Replace("'", "''")
                        horaTermo = CStr(rowsTempo(0)("HoraTermo")).Replace("'", "''")
                    End If
                    sql &= String.Format(sqlModelo, tempo, horaInicio, horaTermo, rowTurma("PK_Turma"))
                Next
            Next
            ' Sends the inserts for one whole school year as a single batch. A year with no
            ' matching classes sends nothing.
            If sql <> "" Then ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, 6000)
        Next

        ' Maps each table to the column that holds a period key. The map drives the query for keys
        ' in use and the final removal of the shift.
        Dim camposTempo As New Dictionary(Of String, String)
        camposTempo("M_MatriculaComportamentoAluno") = "FK_TempoLectivo"
        camposTempo("M_MatriculaFalta") = "FK_TempoLectivo"
        camposTempo("M_Turma") = "FK_TempoLectivoDTTempoAtende"
        camposTempo("P_ProfessorAgenda") = "FK_AnoLectivoTempoLectivo"
        camposTempo("P_ProfessorSumario") = "FK_TempoLectivo"
        camposTempo("P_SumarioApagado") = "FK_TempoLectivo"
        camposTempo("P_SumariosNaoIntegrados") = "FK_TempoLectivo"
        sql = ""
        For Each campo As KeyValuePair(Of String, String) In camposTempo
            sql = sql & " UNION SELECT DISTINCT " & campo.Value & " FK_TempoLectivo FROM " & campo.Key
        Next
        ' The loop puts " UNION" in front of every SELECT. Substring(6) removes those six
        ' characters from the first one, which leaves a valid UNION query over all seven columns.
        Dim dtUsados As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql.Substring(6)).Tables(0)
        Dim usados As List(Of Integer) = InovarMais.Core.Extensions.Data.DataTables.Distinct(Of Integer)(dtUsados, "FK_TempoLectivo")
        ' Loads only the template rows that some column still refers to, together with each row's
        ' school, level, period number and school year. These define the groups to remap below.
        Dim dtTemposUsados As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, "SELECT PK_AnoLectivoTempoLectivo, FK_EscolaAgrupamento, FK_NivelEnsino, Tempo, FK_AnoLectivo FROM D_AnoLectivoTempoLectivo JOIN D_EscolasAgrupamentoNivelEnsino ON FK_EscolaAgrupamentoNivelEnsino = PK_EscolasAgrupamentoNivelEnsino WHERE PK_AnoLectivoTempoLectivo IN " & BuildIN(usados, "")).Tables(0)
        ' The new keys are written shifted above every key these columns hold, so that no old-key
        ' guard below matches a row that an earlier statement already remapped. The shift is taken
        ' off once every key is remapped.
        Dim deslocamento As Integer = usados.DefaultIfEmpty().Max() + 1

        For Each rowAno As DataRow In dtAnos.Rows
            For Each rowTempo As DataRow In dtTemposUsados.Select("FK_AnoLectivo = " & rowAno("PK_AnoLectivo"))
                sql = ""
                ' {1} is the column being updated, so every statement changes only rows that still
                ' hold this old template key. Matching on year, school, level and period number
                ' picks the one class period row that replaces it.
                Dim condicao As Object = " JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular JOIN C_Curso ON FK_Curso = PK_Curso WHERE T.AnoLectivo = " & rowAno("Ano") & " AND T.FK_Escola = " & rowTempo("FK_EscolaAgrupamento") & " AND FK_NivelEnsino = " & rowTempo("FK_NivelEnsino") & " AND Tempo = " & rowTempo("Tempo") & " AND {1} = " & rowTempo("PK_AnoLectivoTempoLectivo") & "; "
                ' Used for the four tables that hold FK_Turma themselves, joined to the new rows
                ' through that class.
                sqlModelo = "UPDATE {0} SET {1} = PK_TempoLectivoTurma + " & deslocamento & " FROM {0} O JOIN D_TempoLectivoTurma TL ON O.FK_Turma = TL.FK_Turma JOIN M_Turma T ON O.FK_Turma = PK_Turma JOIN M_OfertaCurricular OC ON PK_Turma = OC.FK_Turma" & condicao
                sql &= String.Format(sqlModelo, "P_ProfessorAgenda", "FK_AnoLectivoTempoLectivo")
                sql &= String.Format(sqlModelo, "P_ProfessorSumario", "FK_TempoLectivo")
                sql &= String.Format(sqlModelo, "P_SumarioApagado", "FK_TempoLectivo")
                sql &= String.Format(sqlModelo, "P_SumariosNaoIntegrados", "FK_TempoLectivo")
                ' Used for tables that reach the class through their M_Matricula row, not through
                ' a class column of their own.
                sqlModelo = "UPDATE {0} SET {1} = PK_TempoLectivoTurma + " & deslocamento & " FROM {0} O JOIN M_Matricula M ON O.FK_Matricula = PK_Matricula JOIN D_TempoLectivoTurma TL ON M.FK_Turma = TL.FK_Turma JOIN M_Turma T ON M.FK_Turma = PK_Turma JOIN M_OfertaCurricular OC ON PK_Turma = OC.FK_Turma" & condicao
                sql &= String.Format(sqlModelo, "M_MatriculaComportamentoAluno", "FK_TempoLectivo")
                sql &= String.Format(sqlModelo, "M_MatriculaFalta", "FK_TempoLectivo")
                ' Used for M_Turma itself, whose own key is the class.
                sqlModelo = "UPDATE {0} SET {1} = PK_TempoLectivoTurma + " & deslocamento & " FROM {0} T JOIN D_TempoLectivoTurma TL ON PK_Turma = TL.FK_Turma JOIN M_OfertaCurricular OC ON TL.FK_Turma = OC.FK_Turma" & condicao
                sql &= String.Format(sqlModelo, "M_Turma", "FK_TempoLectivoDTTempoAtende")
                ' Runs all seven updates for one old key as one batch.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, 6000)
            Next
        Next

        For Each campo As KeyValuePair(Of String, String) In camposTempo
            ' Takes the shift off only values at or above it. Keys that no template row matched
            ' stay below the shift and are left as they were. In the example above, 258 becomes 7.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "UPDATE " & campo.Key & " SET " & campo.Value & " = " & campo.Value & " - " & deslocamento & " WHERE " & campo.Value & " >= " & deslocamento, 6000)
        Next

        ' Renames the columns only after their values point to D_TempoLectivoTurma rows, so the
        ' new names match their contents.
        AlteraNomeCampoNaTabela("M_MatriculaComportamentoAluno", "FK_TempoLectivo", "FK_TempoLectivoTurma")
        AlteraNomeCampoNaTabela("M_MatriculaFalta", "FK_TempoLectivo", "FK_TempoLectivoTurma")
        AlteraNomeCampoNaTabela("M_Turma", "FK_TempoLectivoDTTempoAtende", "FK_TempoLectivoTurmaDTTempoAtende")
        AlteraNomeCampoNaTabela("P_ProfessorAgenda", "FK_AnoLectivoTempoLectivo", "FK_TempoLectivoTurma")
        AlteraNomeCampoNaTabela("P_ProfessorSumario", "FK_TempoLectivo", "FK_TempoLectivoTurma")
        AlteraNomeCampoNaTabela("P_SumarioApagado", "FK_TempoLectivo", "FK_TempoLectivoTurma")
        AlteraNomeCampoNaTabela("P_SumariosNaoIntegrados", "FK_TempoLectivo", "FK_TempoLectivoTurma")
    End Sub

    Private Function Actualiza_2011_08_02_15_10_00() As Boolean
        Try
            ' Changes discipline 185 only while both short names still hold their earlier values,
            ' so running the step again makes no change.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "UPDATE C_Disciplina SET NomeReduzido = 'Filo.', Sigla = 'Filo.', ModifiedBy = 'INOVAR-TRUNCATURA', ModifiedOn = GETDATE() WHERE PK_Disciplina = 185 AND NomeReduzido = 'F.' AND Sigla = 'F'", 0)
            ' Selects classes whose 17 period rows all have empty start and end times, which are
            ' the classes the 2011-07-29 step found no template for. Classes with some hours
            ' filled in are left alone.
            Dim dtTurmas As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT FK_Ano, FK_Escola, PK_Turma FROM M_Turma JOIN D_TempoLectivoTurma ON PK_Turma = FK_Turma WHERE HoraInicio = '' AND HoraTermo = '' GROUP BY FK_Ano, FK_Escola, PK_Turma HAVING COUNT(PK_Turma) = 17").Tables(0)
            ' With no such class there is nothing more to do, and the step counts as successful.
            If dtTurmas.Rows.Count = 0 Then
                Return True
            End If
            Dim dtHorarios As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, "SELECT DISTINCT PK_EscolaAgrupamento, PK_NomeAnoEscolar, Tempo, HoraInicio, HoraTermo FROM D_EscolasAgrupamento JOIN D_EscolasAgrupamentoNivelEnsino AN ON PK_EscolaAgrupamento = FK_EscolaAgrupamento JOIN D_AnoLectivoTempoLectivo ON PK_EscolasAgrupamentoNivelEnsino = FK_EscolaAgrupamentoNivelEnsino JOIN D_NomeAnoEscolar NA ON AN.FK_NivelEnsino = NA.FK_NivelEnsino").Tables(0)
            Dim sql As String = ""
            For Each rowTurma As DataRow In dtTurmas.Rows
                For tempo As Integer = 1 To 17
                    ' Looks up the template by school, by school-year name (matched to the class's
                    ' FK_Ano) and by period number, rather than by school year. When there are
                    ' several matches, the first one is used.
                    Dim rowsHorario As DataRow() = dtHorarios.Select("PK_NomeAnoEscolar = " & rowTurma("FK_Ano") & " AND PK_EscolaAgrupamento = " & rowTurma("FK_Escola") & " AND Tempo = " & tempo)
                    ' Periods with no template match keep their empty hours.
                    If rowsHorario.Length <> 0 Then
                        sql &= "UPDATE D_TempoLectivoTurma SET HoraInicio = '" & rowsHorario(0)("HoraInicio").ToString().Replace("'", "''") & "'," & " HoraTermo = '" & rowsHorario(0)("HoraTermo").ToString().Replace("'", "''") & "'" & " WHERE FK_Turma = " & rowTurma("PK_Turma") & " AND Tempo = " & tempo & "; "
                    End If
                Next
            Next
            If sql <> "" Then ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, 6000)
        Catch ex As Exception
            EscreveLogErro("2010.100", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_08_03_15_15_00() As Boolean
        Try
            CriaNovasDisciplinas(339, "Área de Conhecimento do Mundo", "A.C.M.", "ACM", 1)
            If CriaCurriculoOficialAntesVersao2010104("Creche", "Lei Nº 5/97", 22, 5, 214, False, 1) Then
                ' Builds a list of three zeros, which is passed as the hour loads for each of the
                ' three matrices below.
                Dim cargas As List(Of Double) = New Double(2) {}.ToList()
                ' These run only when the curriculum creation above returned True. They cover
                ' disciplines 1, 2 and the new 339, all under curriculum 214.
                CriaMatrizEDistribuicaoCurricular(214, 1, 0, "", "", 0, cargas)
                CriaMatrizEDistribuicaoCurricular(214, 2, 0, "", "", 0, cargas)
                CriaMatrizEDistribuicaoCurricular(214, 339, 0, "", "", 0, cargas)
            End If
        Catch ex As Exception
            EscreveLogErro("2010.101", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_08_04_19_30_00() As Boolean
        Try
            ' Applies the same seven renames as the end of the 2011-07-29 17:10 step. Any
            ' exception here logs 2010.102 and skips the renames that remain.
            AlteraNomeCampoNaTabela("M_MatriculaComportamentoAluno", "FK_TempoLectivo", "FK_TempoLectivoTurma")
            AlteraNomeCampoNaTabela("M_MatriculaFalta", "FK_TempoLectivo", "FK_TempoLectivoTurma")
            AlteraNomeCampoNaTabela("M_Turma", "FK_TempoLectivoDTTempoAtende", "FK_TempoLectivoTurmaDTTempoAtende")
            AlteraNomeCampoNaTabela("P_ProfessorAgenda", "FK_AnoLectivoTempoLectivo", "FK_TempoLectivoTurma")
            AlteraNomeCampoNaTabela("P_ProfessorSumario", "FK_TempoLectivo", "FK_TempoLectivoTurma")
            AlteraNomeCampoNaTabela("P_SumarioApagado", "FK_TempoLectivo", "FK_TempoLectivoTurma")
            AlteraNomeCampoNaTabela("P_SumariosNaoIntegrados", "FK_TempoLectivo", "FK_TempoLectivoTurma")
        Catch ex As Exception
            EscreveLogErro("2010.102", ex.Message)
            Return False
        End Try
        Return True
    End Function

End Class
End Namespace
