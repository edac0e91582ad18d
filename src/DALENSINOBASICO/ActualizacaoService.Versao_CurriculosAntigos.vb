' Private helpers for the database upgrade. They reassign 2013 course offerings from old courses
' to new ones, log errors to the Windows event log and an in-memory list, and read and record
' schema versions per school in D_Versao. They also create CEF courses in the Basico database with
' their MISI code mapping in Misi, and build curricular matrix and distribution rows. Several
' methods use the shared school id fkEscola, and GravaVersao also sets historico. Most inserts are
' wrapped in an existence check, so running an upgrade step twice does not add duplicate rows.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService


#Region "Private Methods"


        ''' <summary>
        ''' Loads the non-official courses with the listed internal codes. Each of them except codes
        ''' 200–203 that has no 2013 offering yet receives the 2013 offering rows of its equivalent
        ''' course. The equivalent comes from GetEquivalenciaCurso, and all updates run as one
        ''' batch.
        ''' </summary>
        Private Sub CopiaDisciplinasDisponiveisCursoAntigoParaNovo()
            Dim sqlInsertNovasDisponiveis As String = ""
            Dim dtCursos As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "select PK_Curso, Codigo_Interno from C_Curso where Codigo_Interno in (200,201,202,203,278,279,280,281) and CursoOficial = 0", SQL.EmptyParam)
            Dim lstCodigosCursos As List(Of Integer) = DataTables.Distinct(dtCursos, "PK_Curso").ToList()
            ' Any course that already has a 2013 offering is skipped, so its own offering is never
            ' replaced by rows taken from the equivalent course.
            Dim lstCursosNaoDevemSerCopiados As List(Of Integer) = DataTables.Distinct(SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "select Distinct FK_Curso from C_DisciplinasSecundarioOfertaEscola where AnoLectivo = 2013", SQL.EmptyParam)).ToList()
            ' Only codes 278–281 are targets; codes 200–203 are loaded only so their PK_Curso can
            ' be found as equivalents.
            For Each drCurso As DataRow In dtCursos.Select("Codigo_Interno not in (200,201,202,203)")
                Dim PKCurso As Integer = DataRows.Try(drCurso, "PK_Curso", 0)
                If lstCursosNaoDevemSerCopiados.Contains(PKCurso) Then
                Else
                    Dim CodigoInterno As Integer = DataRows.Try(drCurso, "Codigo_Interno", 0)
                    Dim CodigoInternoEquivalCurso As Integer = GetEquivalenciaCurso(CodigoInterno)
                    Dim drCursoEquival As DataRow() = dtCursos.Select("Codigo_Interno = " & CodigoInternoEquivalCurso)
                    ' If the equivalent internal code is not among the loaded courses, 0 is used,
                    ' so the update matches rows with Fk_Curso = 0.
                    Dim PkCursoEquival As Object = If(drCursoEquival.Count > 0, DataRows.Try(drCursoEquival(0), "PK_Curso"), CObj(0))
                    sqlInsertNovasDisponiveis &= "Update C_DisciplinasSecundarioOfertaEscola Set Fk_Curso = " & PKCurso & " where Fk_Curso = " & PkCursoEquival & " And AnoLectivo = 2013; "
                End If
            Next
            ' Every UPDATE built in the loop is sent in this single call; if no course qualifies,
            ' the batch text is empty.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlInsertNovasDisponiveis, SQL.EmptyParam)
        End Sub
        ''' <summary>
        ''' Writes one entry to the named Windows event log under the AppName source and returns
        ''' True on success. Any exception, including one from registering the source, is swallowed
        ''' and returns False.
        ''' </summary>
        Private Function WriteToEventLog(Entry As String, _
                         Optional ByVal AppName As String = "VB.NET Application", _
                         Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Error, _
                         Optional ByVal LogName As String = "Application" _
                    ) As Boolean
            Dim objEventLog As New EventLog()

            Try
                'Register the App as an Event Source
                If Not EventLog.SourceExists(AppName) Then
                    ' Registering a new source is done only once per machine; later calls find it
                    ' through SourceExists.
                    EventLog.CreateEventSource(AppName, LogName)
                End If

                objEventLog.Source = AppName

                objEventLog.WriteEntry(Entry, EventType)

                Return True

            Catch Ex As Exception
                Return False
            Finally
                ' Runs whether the write succeeded or threw, so the EventLog instance is always
                ' released.
                objEventLog.Dispose()
            End Try
        End Function
        ''' <summary>
        ''' Records an upgrade error twice. A one-line entry separated by "//" goes to the event log
        ''' under source Alunos_Site. A multi-line version prefixed with "ENSINO BÁSICO" is added to
        ''' ListaErrosActualizacaoWeb. The event log result is ignored, so a failed write still adds
        ''' the list entry.
        ''' </summary>
        Private Sub EscreveLogErro(Tipo As String, Erro As String)
            Dim msg As String = ""
            msg = DateTime.Now & " // " & Tipo & " // " & Erro
            Dim msg2 As String = DateTime.Now & " » ENSINO BÁSICO - " & Tipo & vbCrLf & vbCrLf & Erro
            WriteToEventLog(msg, "Alunos_Site", EventLogEntryType.Error, "Application")
            ListaErrosActualizacaoWeb.Add(msg2)
        End Sub
        Private Function DaVersaoBaseDados(ByVal IDEscola As Integer) As Integer
            Dim Sql As String = ""
            Dim Ds As DataSet

            ' Dots are stripped before the cast so versions compare as integers: "2010.10.4"
            ' becomes 2010104. The CASE returns 0 when the school has no versions, so one row is
            ' always produced.
            Sql = "SELECT CASE WHEN (MAX(Versao) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Versao, '.', '') AS INT)) END AS Versao "
            Sql += "FROM D_Versao "
            Sql += "WHERE (FK_Escola = " & IDEscola & ") "

            Ds = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, Sql)

            ' The result is the highest stored version as an integer, or 0 for a school with no
            ' D_Versao rows.
            If Ds.Tables(0).Rows.Count = 0 Then Return 0 Else Return CInt(Ds.Tables(0).Rows(0).Item(0))
        End Function
        Private Function VerificaVersaoJaExiste(versao As String) As Boolean
            ' Like GravaVersao, this lookup is limited to the current school.
            Return ExecuteSQLScalar(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT COUNT(Versao) FROM D_Versao WHERE FK_Escola = " & fkEscola & " AND Versao = '" & Replace(versao, "'", "''") & "'", 0) > 0
        End Function
        ''' <summary>
        ''' Adds one discipline to the curricular matrix of the course with the given internal code.
        ''' It then creates that matrix row's distribution for each school year of the course's
        ''' teaching level in the current school. Nothing happens if no course has that code.
        ''' </summary>
        Private Sub CriaMatrizEDistribuicaoCurricularAntesVersao2010104(codigoInterno As Integer, ordem As Integer, fkDisciplina As Integer, categoria As String, subCategoria As String, fkGrupoOpcaoDisciplinar As Integer, cargaHorariaTotal As Integer)
            Dim sql As String = "SELECT PK_Curso, FK_NivelEnsino FROM C_Curso WHERE Codigo_Interno = " & codigoInterno
            Dim dtCurso As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql).Tables(0)

            If dtCurso.Rows.Count = 0 Then Exit Sub

            ' When several courses share the internal code, only the first returned row is used.
            Dim idCurso As Integer = CInt(dtCurso.Rows(0).Item("PK_Curso"))
            Dim fkNivelEnsino As Integer = CInt(dtCurso.Rows(0).Item("FK_NivelEnsino"))

            'Matriz Curricular
            ' The row is matched on these columns both here and when its id is read back below.
            Dim filtroMatriz As String = "(FK_Curso = " & idCurso & ") AND (FK_Disciplina = " & fkDisciplina & ") AND (CargaHorariaTotal = " & cargaHorariaTotal & ") AND (Categoria = '" & Replace(categoria, "'", "''") & "') AND (SubCategoria = '" & Replace(subCategoria, "'", "''") & "')"
            ' The insert runs only when no row matches filtroMatriz, so repeated calls reuse the
            ' existing matrix row; ordem and fkGrupoOpcaoDisciplinar are not part of the match.
            sql = "IF NOT EXISTS (SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE " & filtroMatriz & " GROUP BY PK_MatrizCurricular) " & _
                    "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal) " & _
                    "VALUES (" & idCurso & ", " & ordem & ", " & fkDisciplina & ", '" & Replace(categoria, "'", "''") & "', '" & Replace(subCategoria, "'", "''") & "', GETDATE(), '" & "INOVAR-MIRETEC" & "', GETDATE(), '" & "INOVAR-MIRETEC" & "', " & fkGrupoOpcaoDisciplinar & ", " & cargaHorariaTotal & ")"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, 0)

            'ID Matriz
            sql = "SELECT MAX(PK_MatrizCurricular) FROM C_MatrizCurricular WHERE " & filtroMatriz
            ' Takes the highest matrix id among the course's rows that match this discipline,
            ' load, category and subcategory.
            Dim idMatrizCurricular As Integer = CInt(GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql).Tables(0).Rows(0).Item(0))

            Dim liAno As New List(Of Integer)

            ' Maps the teaching level to its school-year ids: 14 gives 18 and 19, 15 gives 20, 16
            ' gives 21 and 22, and 17 gives 23. Any other level leaves the list empty and no
            ' distribution is written.
            Select Case fkNivelEnsino
                Case 14
                    liAno.Add(18)
                    liAno.Add(19)
                Case 15
                    liAno.Add(20)
                Case 16
                    liAno.Add(21)
                    liAno.Add(22)
                Case 17
                    liAno.Add(23)
            End Select

            ' Ordem follows list order, so level 14 gets year 18 with Ordem 1 and year 19 with
            ' Ordem 2.
            Dim contador As Integer = 1
            sql = ""

            For Each idAno As Integer In liAno
                ' Each year is guarded separately by matrix, school and year, and new rows get
                ' FK_TipoAvaliacao 1 and CargaHoraria 0.
                sql += "IF NOT EXISTS(SELECT * FROM C_DistribuicaoCurricular WHERE FK_MatrizCurricular = " & idMatrizCurricular & " AND FK_Escola = " & fkEscola & " AND FK_Ano = " & idAno & ") " & _
                        "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                        "VALUES (" & idMatrizCurricular & ", " & fkEscola & ", " & idAno & ", " & contador & ", 1, 0, GETDATE(), '" & "INOVAR-MIRETEC" & "', GETDATE(), '" & "INOVAR-MIRETEC" & "'); "
                contador += 1
            Next

            If sql <> "" Then
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, 0)
            End If
        End Sub
        ''' <summary>
        ''' Creates an official CEF course with FK_Escola 1 only when no course has this internal
        ''' code, then maps it to its MISI code in the Misi database. If the mapping table is absent
        ''' there, the course is still created without a mapping.
        ''' </summary>
        Private Sub CriaCurriculosCEFAntesDaVersao2010039(nomeCurso As String, saidaPro As String, fkCEFAreaFormacao As Integer, codigoInterno As Integer, idnivelEnsino As Integer, codigoMISI As Integer)
            Dim decretoLei As String = "Despacho Conjunto Nº 453/2004"
            Dim sqlCurso As String = "SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno = " & codigoInterno

            If GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlCurso).Tables(0).Rows.Count > 0 Then Exit Sub

            'cria novo em Basico
            sqlCurso = "INSERT INTO C_Curso ( Nome, Abreviatura, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional) " & _
                "VALUES ('" & Replace(nomeCurso, "'", "''") & "', '', 1, GETDATE(), '" & "INOVARMIRETEC" & "', GETDATE(), '" & "INOVARMIRETEC" & "', '" & decretoLei & "', " & idnivelEnsino & ", 1, " & 1 & ", " & fkCEFAreaFormacao & ", " & codigoInterno & ", '" & Replace(saidaPro, "'", "''") & "') "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlCurso, 0)

            'cria novo em Misi
            If Not VerificaExisteTabela("CursosCEF_CodigoMISI", SubSonicHelper.ConnString.SubsonicProviderHelpers.Misi) Then Exit Sub
            ' The new course's id is read as the highest PK_Curso overall, which relies on the row
            ' just inserted holding the largest key.
            Dim idCurso As Integer = CInt(GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT MAX(PK_Curso) FROM C_Curso").Tables(0).Rows(0).Item(0))

            sqlCurso = "IF NOT EXISTS(SELECT * FROM CursosCEF_CodigoMISI WHERE FK_Curso = " & idCurso & ") "
            sqlCurso += "INSERT INTO CursosCEF_CodigoMISI (FK_Curso, CodigoCursoMISI, CreatedOn, CreatedBy) "
            sqlCurso += "VALUES(" & idCurso & ", " & codigoMISI & ", GETDATE(), '" & "INOVAR-MIRETEC" & "')"
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Misi, sqlCurso, 0)
        End Sub
        ''' <summary>
        ''' Same job as CriaCurriculosCEFAntesDaVersao2010039, but the existence check matches name,
        ''' decree, professional outcome, level, official flag, evaluation type and internal code
        ''' together. A course with the same code but, for example, a different name gets a new row.
        ''' The new row is inserted as active and carries the CurriculoAcores flag, 0 by default.
        ''' </summary>
        Private Sub CriaCurriculosCEFAntesVersao2010104(nomeCurso As String, saidaPro As String, fkCEFAreaFormacao As Integer, codigoInterno As Integer, idnivelEnsino As Integer, codigoMISI As Integer, Optional curriculoDosAcores As Integer = 0)
            Dim decretoLei As String = "Despacho Conjunto Nº 453/2004"
            Dim sqlCurso As String = "SELECT PK_Curso FROM C_Curso WHERE Nome = '" & Replace(nomeCurso, "'", "''") & "' AND DecretoLei = '" & decretoLei & "' AND SaidaProfissional = '" & Replace(saidaPro, "'", "''") & "' AND FK_NivelEnsino = " & idnivelEnsino & " AND CursoOficial <> 0 AND FK_TipoAvaliacao = 1 AND Codigo_Interno = " & codigoInterno & " GROUP BY PK_Curso"

            If GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlCurso).Tables(0).Rows.Count > 0 Then Exit Sub

            'cria novo em Basico
            sqlCurso = "INSERT INTO C_Curso (Nome, Abreviatura, FK_Escola, CreatedOn, CreatedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, Desactivado, CurriculoAcores) " & _
                "VALUES ('" & Replace(nomeCurso, "'", "''") & "', '', 1, GETDATE(), '" & "INOVAR-MIRETEC" & "', '" & decretoLei & "', " & idnivelEnsino & ", 1, 1, " & fkCEFAreaFormacao & ", " & codigoInterno & ", '" & Replace(saidaPro, "'", "''") & "', 0, " & curriculoDosAcores & ")"
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlCurso, 0)

            'cria novo em Misi
            If Not VerificaExisteTabela("CursosCEF_CodigoMISI", SubSonicHelper.ConnString.SubsonicProviderHelpers.Misi) Then Exit Sub
            ' As in the earlier CEF method, the new id is taken as MAX(PK_Curso), assuming no
            ' other insert happened in between.
            Dim idCurso As Integer = CInt(GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT MAX(PK_Curso) FROM C_Curso").Tables(0).Rows(0).Item(0))

            Dim sqlVerifica As String = "SELECT * FROM CursosCEF_CodigoMISI WHERE FK_Curso = " & idCurso
            Dim sqlInsere As String = "INSERT INTO CursosCEF_CodigoMISI (FK_Curso, CodigoCursoMISI, CreatedOn, CreatedBy) VALUES(" & idCurso & ", " & codigoMISI & ", GETDATE(), '" & "INOVAR-MIRETEC" & "')"

            ' The check and insert go in one statement, so a course already mapped in Misi keeps
            ' its existing MISI code.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Misi, "IF NOT EXISTS(" & sqlVerifica & ")" & sqlInsere, 0)
        End Sub
        ''' <summary>
        ''' Records a version for the current school and returns True only when a new D_Versao row
        ''' was inserted.
        ''' </summary>
        Private Function GravaVersao(Versao As String) As Boolean
            Dim Sql As String

            ' historico is set before the check, so it holds this version even when the method
            ' returns False.
            historico = Versao

            Sql = "SELECT Versao FROM D_Versao WHERE FK_Escola = " & fkEscola & " AND Versao = '" & Replace(Versao, "'", "''") & "'"

            ' This check is filtered by the current school. A version already stored for it
            ' returns False without inserting.
            If (GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, Sql).Tables(0).Rows.Count > 0) Then
                Return False
            Else
                Sql = "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & fkEscola & ", '" & Replace(Versao, "'", "''") & "', GETDATE(), '', GETDATE(), '' )"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, Sql, 0)
                Return True
            End If
        End Function


#End Region

    End Class
End Namespace
