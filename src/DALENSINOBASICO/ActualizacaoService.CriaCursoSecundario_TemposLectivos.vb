' Builds and runs SQL text for maintenance steps on the school database: creating secondary-level
' courses with their curricular matrix, yearly load distribution, exam flag and subject-type link;
' small schema helpers that read a column's type, set tables aside by renaming and drop columns;
' remapping lesson-period ids per school and education level; adding a user profile; and
' repointing enrolment-renewal rows to equivalent courses. The creation helpers chain by returned
' keys: CriaCursoSecundario yields the course id for CriaMatrizSecundario, whose matrix id then
' feeds CriaDistribuicaoSec. No state is kept between calls other than what each step writes to
' the database, so the caller must respect that order.
Imports System.Data
Imports LorroTix.SubSonicHelper.ConnString
Imports System.Text
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports AvaliacoesBasico = InovarMais.Avaliacoes.Basico
Imports AvaliacoesSeculario = InovarMais.Avaliacoes.Seculario
Imports System.Text.RegularExpressions

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Inserts one row linking a curricular matrix entry to a subject type. There is no existence
    ''' check, so calling it twice for the same pair inserts two rows.
    ''' </summary>
    Private Sub CriaLigacaoTipoDisciplina(ByVal Fk_MatrizCurricular As Integer, ByVal Fk_TipoDisciplina As Integer)
        Dim qry As String

        qry = "INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina, CreatedOn, CreatedBy, " & _
            "ModifiedOn, ModifiedBy) VALUES (" & Fk_MatrizCurricular & ", " & Fk_TipoDisciplina & ", GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), " & _
            "'INOVAR-TRUNCATURA')"
        ExecuteSQL(SubsonicProviderHelpers.Basico, qry, 0)
    End Sub


    Private Sub CriaLinhaExame(ByVal fkMatrizCurricular As Integer, ByVal temExame As Boolean)
        Dim qry As String

        ' The Boolean is written as a literal 1 or 0 so it fits the TemExame column directly.
        qry = "INSERT INTO C_MatrizExame (Fk_MatrizCurricular, TemExame, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & fkMatrizCurricular & ", " & If(temExame, 1, 0) & _
            ", GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), " & _
            "'INOVAR-TRUNCATURA')"
        ExecuteSQL(SubsonicProviderHelpers.Basico, qry, 0)
    End Sub

    Private Function CriaCursoSecundario(ByVal NomeCurso As String, ByVal DecretoDeLei As String, ByVal CodigoInterno As Integer) As Integer
        Dim qry As String, returnValue As Integer
        Dim dt As DataTable

        ' IF NOT EXISTS makes the insert skip when a course with this internal code already
        ' exists, so rerunning the step adds no second course. The school, education level,
        ' official flag and evaluation type are fixed literals. Single quotes in the name and
        ' decree text are doubled so they stay inside their SQL string literals.
        qry = "IF NOT EXISTS (SELECT * FROM C_Curso WHERE Codigo_Interno = '" & CodigoInterno & "') " & _
            "INSERT INTO C_Curso (Nome, Abreviatura, Fk_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, " & _
            "FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, Desactivado, CurriculoAcores)" & _
            " VALUES ('" & Replace(NomeCurso, "'", "''") & "', '', 1, GETDATE(), " & _
            "'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', '" & Replace(DecretoDeLei, "'", "''") & "', 5, 1, 2, 0, " & CodigoInterno & ", '', 0, 0)"
        ExecuteSQL(SubsonicProviderHelpers.Basico, qry, 0)


        ' The read-back matches by Codigo_Interno, so an existing course with this code is
        ' returned even when the insert above was skipped.
        qry = "SELECT Pk_Curso FROM C_Curso WHERE Codigo_Interno = " & CodigoInterno
        dt = GetDataSet(SubsonicProviderHelpers.Basico, qry).Tables(0)
        returnValue = CInt(dt.Rows(0)(0))

        Return returnValue

    End Function

    ''' <summary>
    ''' Same flow as CriaCursoSecundario, but the inserted row leaves out Desactivado and also
    ''' writes 0 to AnoLectivoInicio and AnoLectivoFim. It matches courses by internal code in the
    ''' same way, so an existing course is returned unchanged.
    ''' </summary>
    Private Function CriaCursoSecundarioDepoisDe13072012(ByVal NomeCurso As String, ByVal DecretoDeLei As String, ByVal CodigoInterno As Integer) As Integer
        Dim qry As String, returnValue As Integer
        Dim dt As DataTable

        qry = "IF NOT EXISTS (SELECT * FROM C_Curso WHERE Codigo_Interno = '" & CodigoInterno & "') " & _
            "INSERT INTO C_Curso (Nome, Abreviatura, Fk_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, " & _
            "FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim)" & _
            " VALUES ('" & Replace(NomeCurso, "'", "''") & "', '', 1, GETDATE(), " & _
            "'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', '" & Replace(DecretoDeLei, "'", "''") & "', 5, 1, 2, 0, " & CodigoInterno & ", '', 0, 0, 0)"
        ExecuteSQL(SubsonicProviderHelpers.Basico, qry, 0)


        qry = "SELECT Pk_Curso FROM C_Curso WHERE Codigo_Interno = " & CodigoInterno
        dt = GetDataSet(SubsonicProviderHelpers.Basico, qry).Tables(0)
        returnValue = CInt(dt.Rows(0)(0))

        Return returnValue
    End Function

    ''' <summary>
    ''' The integer code is sent as a quoted literal and compared against Codigo_Interno. The method
    ''' returns True as soon as one or more matching rows exist.
    ''' </summary>
    Private Function VerificaSeCursoExiste(ByVal CodigoInterno As Integer) As Boolean
        Dim qry As String
        Dim dt As DataTable

        qry = "SELECT * FROM C_Curso WHERE Codigo_Interno = '" & CodigoInterno & "'"
        dt = GetDataSet(SubsonicProviderHelpers.Basico, qry).Tables(0)

        Return dt.Rows.Count > 0

    End Function

    ''' <summary>
    ''' Inserts an active matrix row and then reads back its key by matching every inserted value
    ''' except the audit columns. If identical rows already exist, the first row the query returns
    ''' is used, which may not be the one just inserted.
    ''' </summary>
    Private Function CriaMatrizSecundario(ByVal idCurso As Integer, ByVal idDisciplina As Integer, ByVal Ordem As Integer, ByVal Categoria As String, ByVal CargaHoraria As Integer, ByVal Fk_GrupoOpcaoDisciplinar As Integer) As Integer
        Dim qry As String, returnValue As Integer

        qry = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, " & _
            "FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, DisciplinaActiva) VALUES " & _
            "(" & idCurso & ", " & Ordem & ", " & idDisciplina & ", '" & Replace(Categoria, "'", "''") & "', '', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', " & _
            Fk_GrupoOpcaoDisciplinar & ", " & CargaHoraria & ", 1)"
        ExecuteSQL(SubsonicProviderHelpers.Basico, qry, 0)

        qry = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND Ordem = " & Ordem & " AND " & _
        "Fk_Disciplina = " & idDisciplina & " AND " & _
        "Categoria = '" & Replace(Categoria, "'", "''") & "' AND " & _
        "FK_GrupoOpcaoDisciplinar = " & Fk_GrupoOpcaoDisciplinar & " AND CargaHorariaTotal = " & CargaHoraria
        returnValue = CInt(GetDataSet(SubsonicProviderHelpers.Basico, qry).Tables(0).Rows(0)(0))

        Return returnValue
    End Function

    ''' <summary>
    ''' Same insert and read-back as CriaMatrizSecundario, but it does not write the
    ''' DisciplinaActiva column.
    ''' </summary>
    Private Function CriaMatrizSecundarioAntesVersao2010_103(ByVal idCurso As Integer, ByVal idDisciplina As Integer, ByVal Ordem As Integer, ByVal Categoria As String, ByVal CargaHoraria As Integer, ByVal Fk_GrupoOpcaoDisciplinar As Integer) As Integer
        Dim qry As String, returnValue As Integer

        qry = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, " & _
            "FK_GrupoOpcaoDisciplinar, CargaHorariaTotal) VALUES " & _
            "(" & idCurso & ", " & Ordem & ", " & idDisciplina & ", '" & Replace(Categoria, "'", "''") & "', '', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', " & _
            Fk_GrupoOpcaoDisciplinar & ", " & CargaHoraria & ")"
        ExecuteSQL(SubsonicProviderHelpers.Basico, qry, 0)

        qry = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND Ordem = " & Ordem & " AND " & _
        "Fk_Disciplina = " & idDisciplina & " AND " & _
        "Categoria = '" & Replace(Categoria, "'", "''") & "' AND " & _
        "FK_GrupoOpcaoDisciplinar = " & Fk_GrupoOpcaoDisciplinar & " AND CargaHorariaTotal = " & CargaHoraria
        returnValue = CInt(GetDataSet(SubsonicProviderHelpers.Basico, qry).Tables(0).Rows(0)(0))

        Return returnValue
    End Function

    Private Sub CriaDistribuicaoCurricularSecundario(ByVal FK_MatrizCurricular As Integer, ByVal Ordem As Integer, ByVal CargaHoraria As Double, ByVal Fk_Ano As Integer)
        Dim qry As String

        qry = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn," & _
            " ModifiedBy, CargaHoraria) VALUES (" & FK_MatrizCurricular & ", 1, " & Fk_Ano & ", " & Ordem & ", 2, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', " & _
            Replace(CStr(CargaHoraria), ",", ".") & ")"
        ExecuteSQL(SubsonicProviderHelpers.Basico, qry, 0)
    End Sub

    ''' <summary>
    ''' Writes the exam row and the subject-type link, then one distribution row for each year whose
    ''' load is not zero. Ordem counts only the rows actually written. For example, loads 0, 3 and 2
    ''' produce Fk_Ano 15 with Ordem 1 and Fk_Ano 16 with Ordem 2.
    ''' </summary>
    Private Sub CriaDistribuicaoSec(ByVal idMatriz As Integer, ByVal temExame As Boolean, ByVal idTipoDisciplina As Integer, ByVal cHoraria10 As Double, ByVal cHoraria11 As Double, ByVal cHoraria12 As Double)
        Dim Ordem As Integer

        CriaLinhaExame(idMatriz, temExame)
        CriaLigacaoTipoDisciplina(idMatriz, idTipoDisciplina)
        Ordem = 1
        If cHoraria10 <> 0 Then
            CriaDistribuicaoCurricularSecundario(idMatriz, Ordem, cHoraria10, 14)
            Ordem += 1
        End If

        If cHoraria11 <> 0 Then
            CriaDistribuicaoCurricularSecundario(idMatriz, Ordem, cHoraria11, 15)
            Ordem += 1
        End If

        If cHoraria12 <> 0 Then
            CriaDistribuicaoCurricularSecundario(idMatriz, Ordem, cHoraria12, 16)
        End If
    End Sub

    ''' <summary>
    ''' Returns "" when the column is missing or information_schema has no row for it. Otherwise it
    ''' returns the upper-cased type, with the length added when one is stored. For example, varchar
    ''' with length 50 becomes "VARCHAR(50)".
    ''' </summary>
    Private Function DaTipoColuna(ByVal tabela As String, ByVal coluna As String) As String
        If Not VerificaExisteCampoTabela(tabela, coluna) Then Return ""

        Dim cmdText As String = "SELECT data_type 'Tipo', character_maximum_length 'Maximum Length' " & _
            "FROM information_schema.columns " & _
            "WHERE table_name = '" & Replace(tabela, "'", "''") & "' AND column_name = '" & Replace(coluna, "'", "''") & "'"
        Dim dtInformation As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, cmdText).Tables(0)

        If dtInformation.Rows.Count = 0 Then Return ""

        Dim row As DataRow = dtInformation.Rows(0)

        Dim result As Object = row("Tipo")
        ' Types without a character length return DBNull here, so a plain type such as INT comes
        ' back with no parentheses.
        If Not row("Maximum Length") Is DBNull.Value Then result &= "(" & row("Maximum Length") & ")"

        Return CStr(result).ToUpper
    End Function


    ''' <summary>
    ''' The table is renamed, not dropped, so its data is kept. Underscores are added until the name
    ''' is free. For example, if T_unused already exists, T is renamed to T_unused_.
    ''' </summary>
    Private Sub EliminaTabela(ByVal tabela As String)
        If Not VerificaExisteTabela(tabela, "") Then Exit Sub

        Dim novoNome As String = tabela & "_unused"
        Do While VerificaExisteTabela(novoNome, "")
            novoNome &= "_"
        Loop

        AlteraNomeTabela(tabela, novoNome)
    End Sub

    ''' <summary>
    ''' Does nothing when the source table is missing or the target name is already taken, so
    ''' sp_rename is never asked to overwrite a table.
    ''' </summary>
    Private Sub AlteraNomeTabela(ByVal tabela As String, ByVal novoNome As String)
        If Not VerificaExisteTabela(tabela, "") Then Exit Sub
        If VerificaExisteTabela(novoNome, "") Then Exit Sub
        ExecuteSQL(SubsonicProviderHelpers.Basico, "EXEC sp_rename '" & Replace(tabela, "'", "''") & "', '" & Replace(novoNome, "'", "''") & "'", 0)
    End Sub

    Private Sub EliminaCampo(ByVal campo As String, ByVal tabela As String)
        ' The existence check lets this step run again without failing once the column is gone.
        If Not VerificaExisteCampoTabela(tabela, campo) Then Exit Sub
        Dim cmdText As String = "ALTER TABLE " & tabela & " DROP COLUMN " & campo
        ExecuteSQL(SubsonicProviderHelpers.Basico, cmdText, 0)
    End Sub

    ''' <summary>
    ''' Returns the default for both Nothing and DBNull, and converts any other value to T.
    ''' </summary>
    Private Function TryGetValue(Of T)(ByVal value As Object, ByVal defaultValue As T) As T
        If value Is Nothing Or value Is DBNull.Value Then
            Return defaultValue
        Else
            Return CType(value, T)
        End If
    End Function

    ''' <summary>
    ''' Moves distribution rows from one year id to another. It is limited to rows whose course's
    ''' Fk_NivelEnsino equals the second argument, joining through the matrix to reach the course.
    ''' </summary>
    Private Sub CorrigeDistribuicoesCefs(ByVal idAnoErrado As Integer, ByVal idMatrizCurricular As Integer, ByVal idAnoCorrecto As Integer)
        Dim qry As String

        qry = "UPDATE C_DistribuicaoCurricular SET Fk_Ano = " & idAnoCorrecto & " " & _
        "FROM C_MatrizCurricular INNER JOIN C_DistribuicaoCurricular ON Pk_MatrizCurricular = Fk_MatrizCurricular INNER JOIN C_Curso ON Fk_Curso = Pk_Curso " & _
        "WHERE(Fk_Ano = " & idAnoErrado & " And Fk_NivelEnsino = " & idMatrizCurricular & ")"
        ExecuteSQL(SubsonicProviderHelpers.Basico, qry, 0)

    End Sub

    ''' <summary>
    ''' Collects a mapping from row key to new lesson-period id, then sends one UPDATE statement per
    ''' mapped row as a single batch. When nothing maps, no command is sent.
    ''' </summary>
    Private Sub AlteraIdsTemposLectivos(ByVal tabela As String, ByVal pkColumn As String, Optional ByVal nomeColunaTempoLectivo As String = "FK_TempoLectivo")

        Dim cmdText As New StringBuilder
        Dim cmdTextBase As String = "UPDATE " & tabela & " SET " & nomeColunaTempoLectivo & " = {0} WHERE " & pkColumn & " = {1}; "

        ' Each key in the dictionary is unique, so every row receives at most one UPDATE.
        For Each item As KeyValuePair(Of Integer, Integer) In DaNovosIdsTemposLectivos(tabela, pkColumn, nomeColunaTempoLectivo)
            cmdText.Append(String.Format(cmdTextBase, item.Value, item.Key))
        Next

        If cmdText.Length > 0 Then ExecuteSQL(SubsonicProviderHelpers.Basico, cmdText.ToString, 6000)

    End Sub

    Private Function DaNovosIdsTemposLectivos(ByVal tabela As String, ByVal pkColumn As String, ByVal nomeColunaTempoLectivo As String) As Dictionary(Of Integer, Integer)

        ' Every query starts from M_Turma so that each row brings its school and year, which are
        ' needed to find the new lesson-period id. The Select Case adds the joins that lead from a
        ' class to the target table.
        Dim cmdText As String = "SELECT M_Turma.FK_Escola, M_Turma.FK_Ano, " & tabela & "." & nomeColunaTempoLectivo & ", " & tabela & "." & pkColumn & " FROM M_Turma "
        Select Case tabela
            ' No join is added here because the target table is M_Turma itself.
            Case "M_Turma"
            Case "P_SumarioApoio"
                cmdText &= "INNER JOIN M_Matricula ON M_Turma.PK_Turma = M_Matricula.FK_Turma " & _
                    "INNER JOIN M_AlunoEmApoio ON M_Matricula.FK_Aluno = M_AlunoEmApoio.FK_Aluno " & _
                    "INNER JOIN P_SumarioApoio ON M_AlunoEmApoio.Grupo = P_SumarioApoio.Grupo " & _
                    "AND M_AlunoEmApoio.FK_Professor = P_SumarioApoio.FK_Professor " & _
                    "AND M_AlunoEmApoio.FK_Disciplina = P_SumarioApoio.FK_Disciplina"
            Case "M_SumarioFaltaApoio"
                cmdText &= "INNER JOIN M_Matricula ON M_Turma.PK_Turma = M_Matricula.FK_Turma " & _
                    "INNER JOIN M_SumarioFaltaApoio ON M_Matricula.FK_Aluno = M_SumarioFaltaApoio.FK_Aluno"
            Case "M_MatriculaFalta"
                If VerificaExisteCampoTabela("M_MatriculaFalta", "FK_Matricula") Then
                    cmdText &= "INNER JOIN M_Matricula ON M_Turma.PK_Turma = M_Matricula.FK_Turma " & _
                        "INNER JOIN M_MatriculaFalta ON M_Matricula.PK_Matricula = M_MatriculaFalta.FK_Matricula"
                Else
                    ' When M_MatriculaFalta has no FK_Matricula column there is no path back to a
                    ' class, so an empty mapping is returned and the caller updates nothing.
                    Return New Dictionary(Of Integer, Integer)
                End If
            Case "P_SumariosActividadesNaoLectivas"
                cmdText &= "INNER JOIN P_ProfessorActividadesNaoLectivas ON M_Turma.PK_Turma = P_ProfessorActividadesNaoLectivas.FK_Turma " & _
                    "INNER JOIN P_SumariosActividadesNaoLectivas ON P_ProfessorActividadesNaoLectivas.PK_ProfessorActividadeNaoLectiva = P_SumariosActividadesNaoLectivas.FK_ProfessorActividadeNaoLectiva"
            Case Else
                ' Any other table is assumed to hold an FK_Turma column pointing straight at the
                ' class.
                cmdText &= "INNER JOIN " & tabela & " ON M_Turma.PK_Turma = " & tabela & ".FK_Turma"
        End Select

        Dim returnValue As New Dictionary(Of Integer, Integer)

        Dim dt As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, cmdText).Tables(0)
        For Each row As DataRow In dt.Rows

            Dim idAntigo As Integer = 0
            ' A null lesson period is passed on as 0.
            If Not row(nomeColunaTempoLectivo) Is DBNull.Value Then idAntigo = CInt(row(nomeColunaTempoLectivo))
            Dim idNovo As Integer = DaNovoIDTempoLectivo(CInt(row("FK_Escola")), CInt(row("FK_Ano")), idAntigo)

            ' Rows with no equivalent period are left out of the mapping, so they keep their
            ' current value. If a row is reached through several joins, the later assignment
            ' replaces the earlier one.
            If idNovo = 0 Then
            Else
                returnValue(CInt(row(pkColumn))) = idNovo
            End If

        Next

        Return returnValue

    End Function

    ''' <summary>
    ''' Looks up, on the Ident connection rather than Basico, the period with the same Tempo value
    ''' as the old id. The search is limited to the given school and to the education level of the
    ''' given year. It returns 0 when nothing matches and takes the first row when several match.
    ''' </summary>
    Private Function DaNovoIDTempoLectivo(ByVal fkEscola As Integer, ByVal fkAno As Integer, ByVal idTempoLectivoAntigo As Integer) As Integer

        Dim cmdText As String = "SELECT D_AnoLectivoTempoLectivo.PK_AnoLectivoTempoLectivo " & _
            "FROM D_AnoLectivoTempoLectivo INNER JOIN D_EscolasAgrupamentoNivelEnsino ON D_AnoLectivoTempoLectivo.FK_EscolaAgrupamentoNivelEnsino = D_EscolasAgrupamentoNivelEnsino.PK_EscolasAgrupamentoNivelEnsino " & _
            "WHERE (D_EscolasAgrupamentoNivelEnsino.FK_EscolaAgrupamento = " & fkEscola & ") AND (D_EscolasAgrupamentoNivelEnsino.FK_NivelEnsino = " & _
            "(SELECT FK_NivelEnsino FROM D_NomeAnoEscolar WHERE PK_NomeAnoEscolar = " & fkAno & ")) AND (D_AnoLectivoTempoLectivo.Tempo = (SELECT Tempo FROM D_AnoLectivoTempoLectivo WHERE PK_AnoLectivoTempoLectivo = " & idTempoLectivoAntigo & "))"
        Dim dt As DataTable = GetDataSet(SubsonicProviderHelpers.Ident, cmdText).Tables(0)

        If dt.Rows.Count = 0 Then Return 0

        Return CInt(dt.Rows(0)("PK_AnoLectivoTempoLectivo"))

    End Function

    Private Sub CriaNovoTipoUtilizadorPrograma(ByVal Nome As String)
        Dim qry As String
        Dim connString As String
        Dim ds As DataSet

        qry = ""

        connString = SubsonicProviderHelpers.BuildConnectionUtilizadores

        qry = "SELECT PK_PerfilDaAplicacao "
        qry &= "FROM Aplicacao INNER JOIN PerfilDaAplicacao ON Aplicacao.PK_Aplicacao = PerfilDaAplicacao.FK_Aplicacao "
        ' The profile name is upper-cased on both sides, so the lookup ignores case. GROUP BY
        ' removes duplicate keys from the result.
        qry &= "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'InovarAlunos') AND ({ fn UCASE(PerfilDaAplicacao.Nome) } = '" & Replace(UCase(Nome), "'", "''") & "') "
        qry &= "GROUP BY PK_PerfilDaAplicacao "

        ds = GetDataSet(connString, qry)

        ' A profile is created only when none is found. The application key is looked up first,
        ' and nothing is inserted when that lookup returns no row or a null value.
        If ds.Tables(0).Rows.Count = 0 Then

            qry = "SELECT PK_Aplicacao "
            qry &= "FROM Aplicacao "
            qry &= "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'InovarAlunos') "
            qry &= "GROUP BY PK_Aplicacao "

            ds = GetDataSet(connString, qry)

            If ds.Tables(0).Rows.Count <> 0 Then
                If Not ds.Tables(0).Rows(0)(0) Is DBNull.Value Then

                    qry = "INSERT INTO PerfilDaAplicacao (Nome, FK_Aplicacao) VALUES ('" & Replace(Nome, "'", "''") & "', " & CInt(ds.Tables(0).Rows(0)(0)) & ") "
                    ExecuteSQL(connString, qry, 0)

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads the target courses by code and the renewal rows for 9th, 10th and 12th year, all
    ''' limited to unofficial courses and one fixed school-year value. Each renewal row's course
    ''' code is mapped to its equivalent code and then to that course's key.
    ''' </summary>
    Private Sub CorrigeIdCursoAntigoRenovacaoMatricula()

        Dim dtCursos As DataTable = InovarMais.Core.SQL.Q(SubsonicProviderHelpers.Basico, "select PK_Curso, Codigo_Interno from C_Curso where Codigo_Interno in (278,279,280,281) and CursoOficial = 0", InovarMais.Core.SQL.EmptyParam)
        Dim dtRenovacao9ano As DataTable = InovarMais.Core.SQL.Q(SubsonicProviderHelpers.Basico, "select PK_RenovacaoMatricula9 as PK, codigo_interno from M_RenovacaoMatricula9ano inner join C_Curso on ID_Curso = PK_Curso where AnoLectivo = 2012 and Codigo_Interno in (200,201,202,203) and CursoOficial = 0", InovarMais.Core.SQL.EmptyParam)
        Dim dtRenovacao10ano As DataTable = InovarMais.Core.SQL.Q(SubsonicProviderHelpers.Basico, "select PK_RenovacaoMatricula10 as PK, codigo_interno from M_RenovacaoMatricula10ano inner join C_Curso on ID_Curso = PK_Curso where AnoLectivo = 2012 and Codigo_Interno in (200,201,202,203) and CursoOficial = 0", InovarMais.Core.SQL.EmptyParam)
        Dim dtRenovacao12ano As DataTable = InovarMais.Core.SQL.Q(SubsonicProviderHelpers.Basico, "select PK_RenovacaoMatricula12 AS PK, codigo_interno from M_RenovacaoMatricula12ano inner join C_Curso on ID_Curso = PK_Curso where AnoLectivo = 2012 and Codigo_Interno in (200,201,202,203) and CursoOficial = 0", InovarMais.Core.SQL.EmptyParam)

        Dim query As String = ""

        ' For example, a row with code 201 maps to code 279. The matching dtCursos row supplies
        ' PK_Curso, and an UPDATE is appended for this renewal row. Rows with no equivalent or no
        ' matching course are skipped.
        For Each row As DataRow In dtRenovacao9ano.Rows

            Dim pk As Integer = DataRows.Try(row, "PK", 0)
            Dim codInterno As Integer = DataRows.Try(row, "codigo_interno", 0)
            Dim codInternoNovoCurso As Integer = GetEquivalenciaCurso(codInterno)

            If codInternoNovoCurso = 0 Then Continue For

            Dim cursos As DataRow() = dtCursos.Select("Codigo_Interno = " & codInternoNovoCurso)
            If cursos.Length = 0 Then Continue For
            Dim pkNovoCurso As String = DataRows.Try(cursos(0), "Pk_Curso")

            query &= "update M_RenovacaoMatricula9ano set ID_Curso = " & pkNovoCurso & " WHERE PK_RenovacaoMatricula9 = " & pk & "; "

        Next

        For Each row As DataRow In dtRenovacao10ano.Rows

            Dim pk As Integer = DataRows.Try(row, "PK", 0)
            Dim codInterno As Integer = DataRows.Try(row, "codigo_interno", 0)
            Dim codInternoNovoCurso As Integer = GetEquivalenciaCurso(codInterno)

            If codInternoNovoCurso = 0 Then Continue For

            Dim cursos As DataRow() = dtCursos.Select("Codigo_Interno = " & codInternoNovoCurso)
            If cursos.Length = 0 Then Continue For
            Dim pkNovoCurso As String = DataRows.Try(cursos(0), "Pk_Curso")

            query &= "update M_RenovacaoMatricula10ano set ID_Curso = " & pkNovoCurso & " WHERE PK_RenovacaoMatricula10 = " & pk & "; "

        Next

        For Each row As DataRow In dtRenovacao12ano.Rows

            Dim pk As Integer = DataRows.Try(row, "PK", 0)
            Dim codInterno As Integer = DataRows.Try(row, "codigo_interno", 0)
            Dim codInternoNovoCurso As Integer = GetEquivalenciaCurso(codInterno)

            If codInternoNovoCurso = 0 Then Continue For

            Dim cursos As DataRow() = dtCursos.Select("Codigo_Interno = " & codInternoNovoCurso)
            If cursos.Length = 0 Then Continue For
            Dim pkNovoCurso As String = DataRows.Try(cursos(0), "Pk_Curso")

            query &= "update M_RenovacaoMatricula12ano set ID_Curso = " & pkNovoCurso & " WHERE PK_RenovacaoMatricula12 = " & pk & "; "

        Next

        ' All updates run together in one call, and only when at least one row was remapped.
        If query <> "" Then
            InovarMais.Core.SQL.X(SubsonicProviderHelpers.Basico, query, InovarMais.Core.SQL.EmptyParam)
        End If

    End Sub

    ''' <summary>
    ''' The table runs both ways: 200 to 203 map to 278 to 281 in order, and 278 to 281 map back.
    ''' Any other code returns 0, which tells the callers to skip the row.
    ''' </summary>
    Private Function GetEquivalenciaCurso(ByVal codInterno As Integer) As Integer

        Select Case codInterno
            Case 200
                Return 278
            Case 201
                Return 279
            Case 202
                Return 280
            Case 203
                Return 281
            Case 278
                Return 200
            Case 279
                Return 201
            Case 280
                Return 202
            Case 281
                Return 203
        End Select

        Return 0

    End Function

End Class
End Namespace
