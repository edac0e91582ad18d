' Schema and data update steps for the Ident database, with a few that read WinGA or Moodle first.
' Each step makes one change through helpers shared across the partial class: CriaCampo,
' CriaTabela, ExecuteSQL, SQL.Q and SQL.X. The Function steps catch their own errors, log them
' through EscreveLogErro with a fixed code and return False. They return True when they finish or
' when a needed source database cannot be reached. The two Subs that take a version do their work
' only when VerificaVersaoJaExiste finds no record of it, and call GravaVersao only after every
' table is created. The other Subs have no error handling, so their exceptions reach the caller.
Imports LorroTix.SubSonicHelper
Imports SubSonic
Imports SubSonic.Query
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports System.Net.Mail
Imports InovarMais.Core.EncriptacaoHelper
Imports i9.Business.Pf
Imports i9.Business.Pp
Imports Newtonsoft.Json
Imports ServiceStack.OrmLite.SqlServer
Imports ServiceStack.OrmLite

Namespace LorroTix.TORMERIO
Partial Friend Class ActualizacaoService

    ''' <summary>
    ''' Copies the concluded years from WinGA's AnosConcl into the AnoLect10/11/12 columns of each
    ''' student's secondary record, matching students through I_IdentAluno.NumeroProcesso.
    ''' </summary>
    Private Function Actualiza_2012_02_23_17_00_00() As Boolean
        ' Probe query: if WinGA cannot be queried the step is skipped and reported as successful.
        Try
            ExecuteSQL(ConnString.SubsonicProviderHelpers.WinGA, "SELECT Numero FROM IDENT WHERE Numero = 1", 0)
        Catch ex As Exception
            Return True
        End Try

        Try

            Dim strSQL As String

            strSQL = "select distinct FK_Aluno from D_HabilitacoesSecundario"
            ' Keys of every student that has at least one secondary record.
            Dim alunos As List(Of Int32) = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, strSQL).Tables(0).Distinct(Of Int32)("Fk_Aluno")

            Dim dt As DataTable
            dt = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, "select PK_IdentAluno, NumeroProcesso from I_IdentAluno where PK_IdentAluno in " & BuildIN(alunos, "")).Tables(0)
            For Each dr As DataRow In dt.Rows
                Dim PK_IdentAluno As Int32 = dr("Pk_IdentAluno")
                ' NumeroProcesso is the key that links an Ident student to the AnosConcl row in
                ' WinGA.
                Dim NumeroProcesso As Int32 = dr("NumeroProcesso")

                ' Verifica os anos conluidos
                Dim dtAnosConcl As DataTable
                ' Only the first returned row is used below.
                dtAnosConcl = GetDataSet(ConnString.SubsonicProviderHelpers.WinGA, "SELECT Ano10, Ano11, Ano12 FROM AnosConcl WHERE Numero = " & NumeroProcesso).Tables(0)
                If dtAnosConcl.Rows.Count > 0 Then
                    ' The names are offset from the source columns: ano11 holds Ano10, ano12 holds
                    ' Ano11 and ano13 holds Ano12.
                    Dim ano11 As String = ""
                    Dim ano12 As String = ""
                    Dim ano13 As String = ""

                    ' Verifica se existe habilitacoes secundarias
                    Dim dtAluno As DataTable
                    dtAluno = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, "SELECT * FROM D_HabilitacoesSecundario WHERE FK_Aluno = " & PK_IdentAluno).Tables(0)
                    If dtAluno.Rows.Count = 0 Then Continue For

                    ' A DBNull year leaves its variable as an empty string.
                    If Not dtAnosConcl.Rows(0).Item("Ano10") Is DBNull.Value Then
                        ano11 = dtAnosConcl.Rows(0).Item("Ano10")
                    End If
                    If Not dtAnosConcl.Rows(0).Item("Ano11") Is DBNull.Value Then
                        ano12 = dtAnosConcl.Rows(0).Item("Ano11")
                    End If
                    If Not dtAnosConcl.Rows(0).Item("Ano12") Is DBNull.Value Then
                        ano13 = dtAnosConcl.Rows(0).Item("Ano12")
                    End If

                    ' IsNumeric on an empty string is False, so a student is updated only when all
                    ' three years are present and numeric.
                    If Not IsNumeric(ano11) Then Continue For
                    If Not IsNumeric(ano12) Then Continue For
                    If Not IsNumeric(ano13) Then Continue For

                    ' The SET list is built piece by piece, and commas are added only between
                    ' assignments that were actually appended.
                    strSQL = "UPDATE D_HabilitacoesSecundario SET "
                    If ano11 <> "" Then
                        ' Text form is year/next two digits: "2009" gives CInt+1 = 2010,
                        ' Mid("2010", 3, 2) = "10", so "2009/10". A value not four characters
                        ' long, such as "09", gives "09/0".
                        strSQL = strSQL & "AnoLect10Ano = " & CDouble(ano11) & ", AnoLect10AnoTexto = '" & ano11 & "/" & If(ano11.Length = 4, Mid(CInt(ano11) + 1, 3, 2), 0) & "' "
                    End If
                    If ano12 <> "" Then
                        If ano11 <> "" Then
                            strSQL = strSQL & ", "
                        End If
                        strSQL = strSQL & "AnoLect11Ano = " & CDouble(ano12) & ", AnoLect11AnoTexto = '" & ano12 & "/" & If(ano12.Length = 4, Mid(CInt(ano12) + 1, 3, 2), 0) & "' "
                    End If
                    If ano13 <> "" Then
                        If ano11 <> "" Or ano12 <> "" Then
                            strSQL = strSQL & ", "
                        End If
                        strSQL = strSQL & "AnoLect12Ano = " & CDouble(ano13) & ", AnoLect12AnoTexto = '" & ano13 & "/" & If(ano13.Length = 4, Mid(CInt(ano13) + 1, 3, 2), 0) & "' "
                    End If

                    ' Every secondary record of the student gets the same years.
                    strSQL = strSQL & "WHERE Fk_Aluno = " & PK_IdentAluno
                    If ano11 <> "" Or ano12 <> "" Or ano13 <> "" Then
                        ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, strSQL, 0)
                    End If

                End If

            Next dr

        Catch ex As Exception
            ' The log code identifies this step; any failure aborts the remaining students.
            EscreveLogErro("Ident - 2010.063", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Marks one secondary record per student as active: the one with the highest
    ''' PK_HabilitacoesSecundario.
    ''' </summary>
    Private Function Actualiza_2012_03_27_17_00_00() As Boolean

        Try
            Dim strSQL As String
            Dim dt As DataTable
            strSQL = "SELECT DISTINCT FK_Aluno FROM D_HabilitacoesSecundario"
            dt = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, strSQL).Tables(0)
            For Each dr As DataRow In dt.Rows
                Dim FK_Aluno As Integer = dr("FK_Aluno")

                ' Ordering by the primary key makes the last row the most recent insert.
                strSQL = "SELECT * FROM D_HabilitacoesSecundario WHERE FK_Aluno = " & FK_Aluno & " ORDER BY PK_HabilitacoesSecundario"
                Dim dtAux1 As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, strSQL).Tables(0)
                ' With PKs 5, 9 and 12 the row with PK 12 is set active. Other rows are left as
                ' they are, not reset to 0.
                If dtAux1.Rows.Count > 1 Then
                    strSQL = "UPDATE D_HabilitacoesSecundario SET Activo = 1 WHERE PK_HabilitacoesSecundario = " & dtAux1.Rows(dtAux1.Rows.Count - 1).Item("PK_HabilitacoesSecundario")
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, strSQL, 0)
                ElseIf dtAux1.Rows.Count > 0 Then
                    strSQL = "UPDATE D_HabilitacoesSecundario SET Activo = 1 WHERE PK_HabilitacoesSecundario = " & dtAux1.Rows(0).Item("PK_HabilitacoesSecundario")
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, strSQL, 0)
                End If

            Next dr
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.064", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds FK_TipoDisciplina before the UPDATE, because the UPDATE assigns that column.
    ''' </summary>
    Private Function Actualiza_2012_04_13_10_00_00() As Boolean
        Try
            CriaCampo("FK_TipoDisciplina", "D_HabilitacoesSecundarioNotas", "INT")

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_HabilitacoesSecundarioNotas SET FK_TipoDisciplina = 3 WHERE FK_Disciplina = 214", 0)
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.065", ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Same column creation as the previous step, then the same type value is given to another
    ''' discipline key.
    ''' </summary>
    Private Function Actualiza_2012_04_13_15_30_00() As Boolean
        Try
            CriaCampo("FK_TipoDisciplina", "D_HabilitacoesSecundarioNotas", "INT")

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_HabilitacoesSecundarioNotas SET FK_TipoDisciplina = 3 WHERE FK_Disciplina = 208", 0)
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.066", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Moodle is optional: without a connection the step is treated as done.
    ''' </summary>
    Private Function Actualiza_2012_04_19_18_30_00() As Boolean
        If Not SQL.CanConnectTo(BdItem.Moodle) Then Return True
        Try
            Using dt As DataTable = SQL.Q(BdItem.Moodle, "SELECT PK_Curso FROM C_Curso WHERE CursoOficial = 1 And Codigo_Interno = 201", SQL.EmptyParam)
                ' Key of the official course with internal code 201, which is used as the
                ' curriculum filter below.
                Dim _PK_Curso As Integer = dt.FirstCell(Of Integer)(0)
                ' Deletes grade rows for discipline 186 in that curriculum, but only
                ' importer-created rows on records with exactly two grade rows for disciplines 202
                ' or 186.
                SQL.X(BdItem.Ident, "DELETE D_HabilitacoesSecundarioNotas" _
                    & " FROM D_HabilitacoesSecundario JOIN D_HabilitacoesSecundarioNotas hn ON PK_HabilitacoesSecundario = FK_HabilitacoesSecundario" _
                    & " WHERE FK_Curriculo = " & _PK_Curso _
                    & " AND FK_Disciplina = 186" _
                    & " AND (SELECT COUNT(*) FROM D_HabilitacoesSecundarioNotas hhn WHERE (FK_Disciplina = 202 or FK_Disciplina = 186) AND hhn.FK_HabilitacoesSecundario = hn.FK_HabilitacoesSecundario ) = 2" _
                    & " AND hn.CreatedBy = 'Importador Secundario'", SQL.EmptyParam)
            End Using
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.067", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Only Exame10Ano is checked, so the three exam flags are created together or not at all.
    ''' </summary>
    Private Function Actualiza_2012_04_26_17_00_00() As Boolean
        Try
            If Not VerificaExisteCampoTabela("D_HabilitacoesSecundarioNotas", "Exame10Ano") Then
                CriaCampo("Exame10Ano", "D_HabilitacoesSecundarioNotas", "BIT NULL")
                CriaCampo("Exame11Ano", "D_HabilitacoesSecundarioNotas", "BIT NULL")
                CriaCampo("Exame12Ano", "D_HabilitacoesSecundarioNotas", "BIT NULL")
            End If
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.068", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Reclassifies grade rows from type 8 to type 10 for a fixed set of disciplines in the courses
    ''' with internal codes 204 to 213.
    ''' </summary>
    Private Function Actualiza_2012_04_30_14_40_00() As Boolean
        If Not SQL.CanConnectTo(BdItem.Moodle) Then Return True
        Try
            ' The PK_Curso values are turned into a list that BuildIN places in the IN clause.
            Dim cursos As List(Of Integer) = SQL.Q(BdItem.Moodle, "SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno BETWEEN 204 AND 213", SQL.EmptyParam).Distinct("PK_Curso")
            CriaCampo("FK_TipoDisciplina", "D_HabilitacoesSecundarioNotas", "INT")
            ' ModifiedBy and ModifiedOn are stamped so the changed rows can be told apart.
            SQL.X(BdItem.Ident, "UPDATE D_HabilitacoesSecundarioNotas SET Fk_TipoDisciplina = 10, ModifiedBy = 'INOVAR+AZ', ModifiedOn = GETDATE()" _
                & " WHERE PK_HabilitacoesSecundarioNotas IN (SELECT DISTINCT PK_HabilitacoesSecundarioNotas FROM D_HabilitacoesSecundarioNotas" _
                & " JOIN D_HabilitacoesSecundario ON FK_HabilitacoesSecundario = PK_HabilitacoesSecundario" _
                & " WHERE FK_Curriculo IN " & Me.BuildIN(cursos, "") & " AND FK_Disciplina IN (221, 222, 215, 236, 229, 230, 241, 270, 259, 260) AND Fk_TipoDisciplina = 8)", SQL.EmptyParam)
        Catch ex As Exception
            EscreveLogErro("Ident - 2010.069", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Two passes: it rescales out-of-range exam grades, then sets transition flags from the active
    ''' school year's class enrolments.
    ''' </summary>
    Private Function Actualiza_2012_05_04_14_40_00() As Boolean
        If Not SQL.CanConnectTo(BdItem.Moodle) Then Return True
        Try
            ' Faz o arredondamento das disciplinas de exame
            Dim strSQL As String
            Dim dtNotasSecundarioNotas As DataTable

            ' Only rows whose NotaExame text SQL Server accepts as numeric are loaded.
            strSQL = "SELECT PK_HabilitacoesSecundarioNotas, NotaExame FROM D_HabilitacoesSecundarioNotas WHERE ISNUMERIC(NotaExame) = 1"
            dtNotasSecundarioNotas = SQL.Q(BdItem.Ident, strSQL, SQL.EmptyParam)

            strSQL = ""
            For Each drNota As DataRow In dtNotasSecundarioNotas.Rows
                Dim NotaId As Int32 = drNota("PK_HabilitacoesSecundarioNotas")
                ' The dot is swapped for a comma so the text converts to Double with a comma
                ' decimal separator.
                Dim Nota As Double = Replace(drNota("NotaExame"), ".", ",")

                ' Grades of 20 or less are kept as they are.
                If Nota <= 20 Then
                    Continue For
                End If

                ' Larger values are divided by ten and rounded half away from zero: 145 gives
                ' 14.5, which rounds to 15, and 196 gives 20.
                Dim NotaArr As Double = Math.Round(Nota * 0.1, 0, MidpointRounding.AwayFromZero)

                ' All updates are joined into one batch of statements separated by semicolons and
                ' sent in a single call.
                strSQL = strSQL & "UPDATE D_HabilitacoesSecundarioNotas SET NotaExame = '" & NotaArr & "' WHERE PK_HabilitacoesSecundarioNotas = " & NotaId & "; "
            Next drNota
            SQL.X(BdItem.Ident, strSQL, SQL.EmptyParam)

            Dim anoLectivo As Integer = Get_AnoLectivoActivo()
            ' Students enrolled this school year in a class whose FK_Ano is 14, 15 or 16.
            strSQL = "SELECT FK_Aluno FROM M_Matricula JOIN M_Turma ON FK_Turma = PK_Turma WHERE AnoLectivo = " & anoLectivo & " AND FK_Ano IN (14, 15, 16)"
            Dim dtAlunos As DataTable = SQL.Q(BdItem.Moodle, strSQL, SQL.EmptyParam)
            Dim alunos As List(Of Int32) = dtAlunos.Distinct(Of Int32)("FK_Aluno")

            Dim DtAluno As New DataTable
            DtAluno.Columns.Add("Processo", GetType(String))
            DtAluno.Columns.Add("Nome", GetType(String))
            DtAluno.AcceptChanges()

            For Each aluno As Int32 In alunos
                strSQL = "SELECT AnoLectivo, PK_Turma, FK_Ano "
                strSQL = strSQL & "FROM M_Turma "
                strSQL = strSQL & "JOIN M_Matricula on PK_Turma = FK_Turma "
                strSQL = strSQL & "WHERE FK_Aluno = " & aluno & " AND FK_Ano IN (14, 15, 16) AND AnoLectivo = " & anoLectivo & " "
                strSQL = strSQL & "ORDER BY FK_Ano"

                Using dtTurma As DataTable = SQL.Q(BdItem.Moodle, strSQL, SQL.EmptyParam)
                    ' Only the active secondary record is used; students without one are skipped.
                    Using dtHabilitacoesSecundario As DataTable = SQL.Q(BdItem.Ident, "SELECT * FROM D_HabilitacoesSecundario WHERE FK_Aluno = " & aluno & " AND Activo = 1", SQL.EmptyParam)
                        If dtHabilitacoesSecundario.Rows.Count = 0 Then Continue For
                        Dim habilitacoesSecundarioId As Int32 = dtHabilitacoesSecundario.Rows(0).Item("PK_HabilitacoesSecundario")
                        ' The flags are read with False as the fallback value given to
                        ' TryGetValue.
                        Dim Transita10Ano As Boolean = Me.TryGetValue(Of Boolean)(dtHabilitacoesSecundario.Rows(0).Item("Transita10Ano"), False)
                        Dim Transita11Ano As Boolean = Me.TryGetValue(Of Boolean)(dtHabilitacoesSecundario.Rows(0).Item("Transita11Ano"), False)
                        Dim Transita12Ano As Boolean = Me.TryGetValue(Of Boolean)(dtHabilitacoesSecundario.Rows(0).Item("Transita12Ano"), False)

                        Dim drTurma_Esc As DataRow() = dtTurma.Select("FK_Ano = " & 14)
                        Dim drTurma_Lic As DataRow() = dtTurma.Select("FK_Ano = " & 15)
                        Dim drTurma_Tec As DataRow() = dtTurma.Select("FK_Ano = " & 16)

                        ' A class with FK_Ano 15 sets Transita10Ano when it is not yet set.
                        If drTurma_Lic.Length > 0 And Transita10Ano = False Then
                            SQL.X(BdItem.Ident, "UPDATE D_HabilitacoesSecundario SET Transita10Ano = 1 WHERE PK_HabilitacoesSecundario = " & habilitacoesSecundarioId, SQL.EmptyParam)
                        Else
                            ' Otherwise a class with FK_Ano 16 sets Transita10Ano and
                            ' Transita11Ano together when Transita11Ano is not set. This includes
                            ' a student in a 15 class whose Transita10Ano is already True.
                            If drTurma_Tec.Length > 0 And Transita11Ano = False Then
                                SQL.X(BdItem.Ident, "UPDATE D_HabilitacoesSecundario SET Transita10Ano = 1, Transita11Ano = 1 WHERE PK_HabilitacoesSecundario = " & habilitacoesSecundarioId, SQL.EmptyParam)
                            End If
                        End If
                    End Using 'dtHabilitacoesSecundario
                End Using 'dtTurma
            Next aluno
        Catch e As Exception
            EscreveLogErro("Ident - 2010.070", e.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs only when the version has no record yet. It creates three meeting-related tables and
    ''' then records the version.
    ''' </summary>
    Private Sub Actualiza_2012_05_15_17_55_00(ByVal versao As String)
        Try
            If Me.VerificaVersaoJaExiste(versao) Then Return

            CriaTabela("P_CalendarioReunioesProfissional")
            CriaTabela("P_CalendarioReunioesOrdemTrabalhoProfissional")
            CriaTabela("P_CalendarioEquipaPedagogicaActas")

            ' The version is recorded only after all three CriaTabela calls succeed. On an
            ' exception it is logged and left unrecorded.
            Me.GravaVersao(versao)
        Catch ex As Exception
            EscreveLogErro("Ident - " & versao, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same guarded pattern: two tables, then the version is recorded.
    ''' </summary>
    Private Sub Actualiza_2012_05_21_12_15_00(ByVal versao As String)
        Try
            If Me.VerificaVersaoJaExiste(versao) Then Return

            CriaTabela("I_PreRegistoAluno")
            CriaTabela("E_EmailValidacao")

            Me.GravaVersao(versao)
        Catch ex As Exception
            EscreveLogErro("Ident - " & versao, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds three nullable text columns to the secondary records. Any error reaches the caller.
    ''' </summary>
    Private Sub Actualiza_2012_06_19_11_30_00()
        CriaCampo("Livro", "D_HabilitacoesSecundario", "VARCHAR(250) NULL")
        CriaCampo("Folha", "D_HabilitacoesSecundario", "VARCHAR(250) NULL")
        CriaCampo("PAT", "D_HabilitacoesSecundario", "VARCHAR(250) NULL")
    End Sub
    Private Sub Actualiza_2012_06_20_16_46_00()
    End Sub
    ''' <summary>
    ''' Changes a stored final grade of '0' to an empty string, then creates the maintenance log
    ''' table.
    ''' </summary>
    Private Sub Actualiza_2012_06_26_19_00_00()
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_HabilitacoesSecundarioNotas SET NotaFinal = '' WHERE NotaFinal = '0'", 0)
        CriaTabela("D_RegistosDeManutencao")
    End Sub

    ''' <summary>
    ''' One BIT lock column per period on the school year table.
    ''' </summary>
    Private Sub Actualiza_2012_06_28_18_30_00()
        CriaCampo("BloquearPropostas1P", "D_AnoLectivo", "BIT")
        CriaCampo("BloquearPropostas2P", "D_AnoLectivo", "BIT")
        CriaCampo("BloquearPropostas3P", "D_AnoLectivo", "BIT")
    End Sub

    ''' <summary>
    ''' Deletes secondary records that have no grade rows; the LEFT JOIN leaves
    ''' PK_HabilitacoesSecundarioNotas NULL for those records.
    ''' </summary>
    Private Sub Actualiza_2012_07_03_12_30_00()
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "DELETE FROM D_HabilitacoesSecundario WHERE PK_HabilitacoesSecundario IN ( SELECT PK_HabilitacoesSecundario FROM D_HabilitacoesSecundario LEFT JOIN D_HabilitacoesSecundarioNotas ON PK_HabilitacoesSecundario = FK_HabilitacoesSecundario WHERE PK_HabilitacoesSecundarioNotas IS NULL)", 0)
    End Sub
    Private Sub Actualiza_2012_07_04_16_50_00()
        CriaTabela("I_PreRegistoAlunoSecundario")
        CriaCampo("AnoLectivo", "I_PreRegistoAluno", "INT NULL")
        CriaCampo("ID_TipoDocID", "I_PreRegistoAluno", "INT NULL")
    End Sub

    ''' <summary>
    ''' Moves disciplines 20 and 185 from type 9 to type 8.
    ''' </summary>
    Private Sub Actualiza_2012_07_06_17_40_00()
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "update D_HabilitacoesSecundarioNotas set FK_TipoDisciplina = 8 where FK_TipoDisciplina = 9 and FK_Disciplina in (20, 185)", 0)
    End Sub
    Private Sub Actualiza_2012_07_07_16_50_00()
        CriaTabela("C_LinhaConfiguracoesSumarios")
    End Sub
    ''' <summary>
    ''' Book and sheet columns for third-cycle records, matching the ones added to the secondary
    ''' records.
    ''' </summary>
    Private Sub Actualiza_2012_07_09_09_50_00()
        CriaCampo("Livro", "D_Habilitacoes3Ciclo", "VARCHAR(255)")
        CriaCampo("Folha", "D_Habilitacoes3Ciclo", "VARCHAR(255)")
    End Sub
    ''' <summary>
    ''' Supervisor, project text and project date on the secondary record, all nullable.
    ''' </summary>
    Private Sub Actualiza_2012_07_13_12_00_00()
        CriaCampo("FK_ProfessorOrientador", "D_HabilitacoesSecundario", "INT NULL")
        CriaCampo("Projecto", "D_HabilitacoesSecundario", "VARCHAR(3000) NULL")
        CriaCampo("DataProjecto", "D_HabilitacoesSecundario", "DATETIME NULL")
    End Sub
    Private Sub Actualiza_2012_07_16_11_50_00()
        ' The INSERT has no existence check, so each run adds another row.
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) VALUES ('Presidente da Comissão Administrativa Provisória', 0)", 0)
    End Sub

    Private Sub Actualiza_2012_07_19_10_00_00()
        ' Adds to the secondary pre-registration table the same document type column that
        ' I_PreRegistoAluno received.
        CriaCampo("ID_TipoDocID", "I_PreRegistoAlunoSecundario", "INT NULL")
    End Sub
    Private Sub Actualiza_2012_07_19_17_00_00()
        CriaCampo("TurmaAnterior", "I_PreRegistoAlunoSecundario", "VARCHAR(50) NULL")
    End Sub
    ''' <summary>
    ''' Adds the column as nullable, then fills every existing school year with 1 so current years
    ''' stay available.
    ''' </summary>
    Private Sub Actualiza_2012_07_20_10_40_00()
        CriaCampo("DisponivelParaConsulta", "D_AnoLectivo", "BIT NULL")

        ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_AnoLectivo SET DisponivelParaConsulta = 1 WHERE DisponivelParaConsulta IS NULL", 0)
    End Sub
    Private Sub Actualiza_2012_07_31_11_40_00()
        ' Creates a school year entry through CriaAnoEscolar with key 46 and the fixed values
        ' shown.
        CriaAnoEscolar(46, "Sem Ano", 1, 26, "UNECA", "UNECA")
    End Sub


End Class
End Namespace
