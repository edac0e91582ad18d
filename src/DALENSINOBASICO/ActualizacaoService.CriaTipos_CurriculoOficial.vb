' Runs one-off database update steps against the Basico connection: it seeds support-type rows,
' links ENES codes to disciplines, copies support records from the M_ and P_ tables into the A_
' tables, and inserts official course curricula. Every statement is built by string concatenation
' and sent through ExecuteSQL, GetDataSet or ExecuteSQLScalar, and text arguments have their
' single quotes doubled before being embedded. MigraApoios takes year start dates from
' GetInicioAnoByAno and new identity values from ExecuteSQLScalar. It flags each copied source row
' through a Migrado bit column so that later runs skip it. The curriculum creators look up
' Codigo_Interno first and return False without writing when that code already exists.
Imports System.Data.SqlClient
Imports InovarMais.Core.Extensions
Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Tabelas Novas"

#End Region

#Region "Dados de Suporte"
    ''' <summary>
    ''' Inserts three A_TipoApoio rows, in the order Educativo, Individual, Específico, each stamped
    ''' with the same update label as creator and modifier. Nothing checks for existing rows, so
    ''' calling it twice duplicates all three.
    ''' </summary>
    Private Sub CriaTipos()
        Dim sql As String

        sql = " INSERT INTO A_TipoApoio(Descricao " & _
                    ",CreatedOn " & _
                    ",CreatedBy " & _
                    ",ModifiedOn " & _
                    ",ModifiedBy)" & _
              "VALUES('Educativo' , GETDATE(), 'Actualização - 2012.003' , GETDATE(), 'Actualização - 2012.003')"
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)
        sql = " INSERT INTO A_TipoApoio(Descricao " & _
                   ",CreatedOn " & _
                   ",CreatedBy " & _
                   ",ModifiedOn " & _
                   ",ModifiedBy)" & _
             "VALUES('Individual' , GETDATE(), 'Actualização - 2012.003' , GETDATE(), 'Actualização - 2012.003')"
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)
        sql = " INSERT INTO A_TipoApoio(Descricao " & _
                    ",CreatedOn " & _
                    ",CreatedBy " & _
                    ",ModifiedOn " & _
                    ",ModifiedBy)" & _
              "VALUES('Específico' , GETDATE(), 'Actualização - 2012.003' , GETDATE(), 'Actualização - 2012.003')"
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)
    End Sub

    ''' <summary>
    ''' Sets FK_TipoApoio to 1 on every A_FichaApoio row, because the statement has no WHERE clause;
    ''' any type already assigned is overwritten.
    ''' </summary>
    Private Sub AtribuiTipos()

        Dim sql As String
        sql = "  UPDATE A_FichaApoio SET FK_TipoApoio = 1 "
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)
    End Sub

    ''' <summary>
    ''' Adds one C_DisciplinaENES row that links an ENES code to a discipline, an option group and a
    ''' discipline type, with no check for an existing link.
    ''' </summary>
    Private Sub CriaLigacaoDisciplinaEnes(ByVal codigoENES As String, ByVal idDisciplina As Integer, ByVal idGrupo As Integer, _
                                          ByVal idTipo As Integer)
        Dim sql As String

        sql = "INSERT INTO C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES "
        ' Only the code is quoted and escaped; the three integer ids go in as bare numbers. For
        ' example, codigoENES O'1 is written as 'O''1'.
        sql &= "('" & Replace(codigoENES, "'", "''") & "', " & idDisciplina & ", " & idGrupo & ", " & idTipo & ", GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)

    End Sub

#End Region

#Region "Já existe"

    ''' <summary>
    ''' Copies pupil support assignments into A_FichaApoio, then each support summary into
    ''' A_SumarioApoioIndividual, then that summary's absences into A_SumarioFaltaApoioIndividual,
    ''' pointing each absence at the new summary's identity.
    ''' </summary>
    Private Function MigraApoios() As Boolean
        ' Loaded once before the loops. Every AnoLectivo read below must be a key here, or the
        ' dictionary indexer throws KeyNotFoundException and stops the migration.
        Dim inicioAnoByAno As Dictionary(Of Integer, String) = Me.GetInicioAnoByAno()

        ' Adds the Migrado flag to the three source tables so that rows already copied can be
        ' excluded. The selects below filter on 0 or NULL, so new columns count as not yet
        ' migrated.
        CriaCampo("Migrado", "M_AlunoEmApoio", "BIT")
        CriaCampo("Migrado", "P_SumarioApoio", "BIT")
        CriaCampo("Migrado", "M_SumarioFaltaApoio", "BIT")

        ' Only the AlunoEmApoio update runs as written; the other two statements get a WHERE
        ' clause on the primary key appended before they run.
        Dim sqlAtualizaAlunoEmApoio As String = "UPDATE M_AlunoEmApoio SET Migrado = 1 "
        Dim sqlAtualizaSumarioApoio As String = "UPDATE P_SumarioApoio SET Migrado = 1"
        Dim sqlAtualizaSumarioFaltas As String = "UPDATE M_SumarioFaltaApoio SET Migrado = 1"

        ' Joins through M_Matricula to M_Turma to get the school year of each assignment, which
        ' decides the dates written into the new ficha.
        Dim query As String = " " & _
                 "SELECT " & _
                    " M_AlunoEmApoio.PK_AlunoEmApoio, " & _
                    "  M_AlunoEmApoio.FK_Aluno, " & _
                    "  M_AlunoEmApoio.FK_Professor,  " & _
                    "  M_AlunoEmApoio.Frequenta,  " & _
                    "  M_AlunoEmApoio.FK_Disciplina,  " & _
                    "  M_AlunoEmApoio.FK_Matricula, " & _
                    "  M_AlunoEmApoio.FK_LinhaMatricula,  " & _
                    "  M_AlunoEmApoio.Grupo, " & _
                    "  M_AlunoEmApoio.Frequenta,  " & _
                    "  M_Turma.AnoLectivo,  " & _
                    "  M_Matricula.FK_Turma  " & _
                 "FROM M_AlunoEmApoio" & _
                " INNER JOIN  M_Matricula ON M_AlunoEmApoio.FK_Matricula = M_Matricula.PK_Matricula" & _
                " INNER JOIN  M_Turma ON M_Matricula.FK_Turma = M_Turma.PK_Turma " & _
                " WHERE  Migrado  = 0 OR Migrado is NULL "

        Dim dtAlunosEmApoio As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, query).Tables(0)

        For Each row As DataRow In dtAlunosEmApoio.Rows
            Dim fkAluno = row("FK_Aluno")
            Dim fkProfessor = row("FK_Professor")
            Dim fkDisciplina = row("FK_Disciplina")
            Dim Grupo = row("Grupo")
            Dim anoLectivo = row("AnoLectivo")
            ' The dictionary stores strings, so the start-date string is converted implicitly to
            ' Date. With the fallback for year 2011, the string is 25-09-2011.
            Dim inicioAno As Date = inicioAnoByAno(anoLectivo)
            Dim Justificao = "Ficha de Apoio Migrada"
            Dim criadoem As Date = inicioAnoByAno(anoLectivo)
            Dim ModificadoEm As String = "Ficha de Apoio Migrada"
            Dim AprovadoExecutivoEm As Date = inicioAnoByAno(anoLectivo)
            Dim ModificadoPor As String = "Ficha de Apoio Migrada"
            Dim estadoFicha As Integer = 1
            Dim justificacaoDT As String = ""
            ' Frequenta can arrive as a bit or a number, so both comparisons are tried. A true
            ' value gives the text em apoio; anything else gives excluído.
            Dim frequentaBool As String = If(row("Frequenta") = 1 OrElse row("Frequenta") = True, "em apoio", "excluído")
            ' The three date columns all receive the same school-year start date. The three
            ' justification columns receive the fixed migration text.
            Dim InsertApoio As String = " INSERT INTO A_FichaApoio " & _
                    " ( FK_Aluno " & _
                    " , Fk_Disciplina " & _
                    " , FK_ProfessorApoio " & _
                    " , Grupo " & _
                    " , AnoLectivo " & _
                    " , EstadoFicha " & _
                    " , PropostoEm " & _
                    " , AvaliadoEm " & _
                    " , AceiteEm " & _
                    " , JustifcacaoProfessor " & _
                    " , JustifcacaoDirectorTurma " & _
                    " , JustifcacaoExecutivo " & _
                    " , TerminadoEm " & _
                    " , AprovadoExecutivo " & _
                    ", CreatedBy" & _
                    ", CreatedOn " & _
                    ",ModifiedBy " & _
                    ",ModifiedOn " & _
                    ") VALUES (" & fkAluno & " ," & fkDisciplina & " ," & fkProfessor & " ,'" & Grupo & "' ," & anoLectivo & " ,'" & frequentaBool & "' ,'" & inicioAno.ToSqlDate & "' ,'" & criadoem.ToSqlDate & "' ,'" & AprovadoExecutivoEm.ToSqlDate & "'" & " ,'" & Justificao & "' ,'" & ModificadoEm & "' ,'" & ModificadoPor & "' , NULL, " & estadoFicha & " ,'migrador apoios' ,getdate(), 'migrador apoios', getdate()) "

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, InsertApoio, 0)
        Next

        ' Runs once, after all fichas are inserted, and flags every M_AlunoEmApoio row. If an
        ' insert throws partway, nothing is flagged, so a rerun copies every assignment again.
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sqlAtualizaAlunoEmApoio, 0)

        ' Summaries are processed one at a time, each together with its absences, so that the
        ' absences can reference the summary identity just created.
        Dim querySumarioApoio As String = "SELECT * FROM P_SumarioApoio Where Migrado  = 0 OR Migrado is NULL  "

        Dim dataTableSumarios As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, querySumarioApoio).Tables(0)

        For Each sumario In dataTableSumarios.Rows
            Dim PkSumarioApoio = sumario("PK_SumarioApoio")
            Dim FK_ProfessorAulasApoio = sumario("FK_ProfessorAulasApoio")
            Dim DataSumario As Date = sumario("DataSumario")
            Dim FK_TempoLectivo = sumario("FK_TempoLectivo")
            Dim NumeroSumario = sumario("NumeroSumario")
            ' Only the free-text description is quote-escaped; Grupo is embedded in quotes without
            ' escaping.
            Dim DescricaoSumario As String = Replace(sumario("DescricaoSumario"), "'", "''")
            Dim DataGravacao As Date = sumario("DataGravacao")
            Dim Grupo = sumario("Grupo")
            Dim FK_Professor = sumario("FK_Professor")
            Dim FK_Disciplina = sumario("FK_Disciplina")
            ' The trailing SELECT @@IDENTITY runs in the same batch. ExecuteScalar therefore
            ' returns the key of the row just inserted, converted to Integer.
            Dim InsertSumarioIndividual As String = " INSERT INTO A_SumarioApoioIndividual " & _
                   "(FK_ProfessorAulasApoioIndividual" & _
                   " ,DataSumario " & _
                   " ,FK_TempoLectivo" & _
                   " ,NumeroSumario" & _
                   " ,DescricaoSumario " & _
                   " ,DataGravacao " & _
                   " ,Grupo " & _
                   " ,FK_Professor " & _
                   " ,FK_Disciplina " & _
                   " , CreatedBy" & _
                   ", CreatedOn " & _
                   ",ModifiedBy " & _
                   ",ModifiedOn " & _
                   "  )" & _
             "  VALUES (" & FK_ProfessorAulasApoio & " , '" & DataSumario.ToSqlDate & "' , " & FK_TempoLectivo & " ," & NumeroSumario & " ,'" & DescricaoSumario & "' ,'" & DataGravacao.ToSqlDate & "' ,'" & _
             Grupo & "' ," & FK_Professor & " ," & FK_Disciplina & ",'migrador apoios' ,getdate(), 'migrador apoios', getdate()) " & _
             "SELECT @@IDENTITY "

            ' This id replaces the old P_SumarioApoio key as FK_SumarioApoio in the absence rows
            ' copied below.
            Dim idSumarioIndividual As Integer = ExecuteSQLScalar(ConnString.SubsonicProviderHelpers.Basico, InsertSumarioIndividual, 0)

            ' Flags only this summary, right after its copy is made. If the run fails later,
            ' summaries already copied are not read again.
            Dim unionSumario = sqlAtualizaSumarioApoio & " Where  PK_SumarioApoio = " & PkSumarioApoio
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, unionSumario, 0)

            ' Reads only this summary's absences that are still unflagged, so a rerun does not
            ' duplicate absences that were already copied.
            Dim queryFaltas As String = " SELECT PK_SumarioFaltaApoio, FK_Aluno, FK_TipoFalta, FK_Disciplina, FK_TempoLectivo, DataFalta, FK_SumarioApoio FROM  M_SumarioFaltaApoio" & _
                                        " WHERE FK_SumarioApoio = " & PkSumarioApoio & " AND (Migrado  = 0 OR Migrado is NULL ) "
            Dim dtSumarioFaltaApoio As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, queryFaltas).Tables(0)

            ' Each absence is inserted and then flagged on its own primary key. A failure between
            ' those two statements leaves that one row unflagged.
            For Each sumarioFalta In dtSumarioFaltaApoio.Rows
                Dim FK_Aluno = sumarioFalta("FK_Aluno")
                Dim FK_TipoFalta = sumarioFalta("FK_TipoFalta")
                Dim FK_Disciplina1 = sumarioFalta("FK_Disciplina")
                Dim FK_TempoLectivo1 = sumarioFalta("FK_TempoLectivo")
                Dim DataFalta As Date = sumarioFalta("DataFalta")
                Dim PkSumarioFalta = sumarioFalta("PK_SumarioFaltaApoio")
                Dim InsertSumarioFaltaApoioIndividual As String = " INSERT INTO A_SumarioFaltaApoioIndividual " & _
                    "  (FK_Aluno " & _
                    " ,FK_TipoFalta " & _
                    " ,FK_Disciplina " & _
                    " ,FK_TempoLectivo " & _
                    " ,DataFalta " & _
                    " ,FK_SumarioApoio" & _
                    ", CreatedBy" & _
                    ", CreatedOn " & _
                    ",ModifiedBy " & _
                    ",ModifiedOn " & _
                    "  )" & _
           "  VALUES (" & FK_Aluno & " ," & FK_TipoFalta & " ," & FK_Disciplina1 & " ," & FK_TempoLectivo1 & " ,'" & DataFalta.ToSqlDate & "' " & " ," & idSumarioIndividual & ",'migrador apoios' ,getdate(), 'migrador apoios', getdate() ) "
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, InsertSumarioFaltaApoioIndividual, 0)
                Dim unionFaltas = sqlAtualizaSumarioFaltas & " WHERE PK_SumarioFaltaApoio = " & PkSumarioFalta
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, unionFaltas, 0)
            Next


        Next


    End Function

    ''' <summary>
    ''' Builds a lookup from each school year in D_AnoLectivo to the text of its start date. It
    ''' reads through the Ident connection, not Basico.
    ''' </summary>
    Private Function GetInicioAnoByAno() As Dictionary(Of Integer, String)

        Dim result As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)()
        Dim query As String = "Select * From  D_AnoLectivo "
        Dim dtAnos As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, query).Tables(0)
        For Each row In dtAnos.Rows

            ' P1DataInicio is passed together with a fallback built as 25-09- followed by the
            ' year. A repeated Ano overwrites the earlier entry instead of throwing.
            result(row("Ano")) = TryGetValue(Of Object)(row("P1DataInicio"), "25-09-" & row("Ano"))

        Next
        Return result

    End Function

    ''' <summary>
    ''' Opens its own connection for a single command and disposes both when the Using blocks end.
    ''' It returns the first column of the first row, converted to Integer.
    ''' </summary>
    Private Function ExecuteSQLScalar(ByVal connectionString As String, ByVal query As String, Optional timeOut As Integer = 0) As Integer
        ' A blank or whitespace-only query returns 0 without opening a connection.
        If Trim(query) = String.Empty Then
            Return 0
        End If
        Using connection = New SqlConnection(connectionString)
            Using cmd = New SqlCommand(query, connection)
                ' A timeout of 0 or less leaves the SqlCommand default in place.
                If (timeOut > 0) Then
                    cmd.CommandTimeout = timeOut
                End If
                connection.Open()
                Return cmd.ExecuteScalar()
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Same as CriaCurriculoOficial, except that it sets no AnoLectivoInicio or AnoLectivoFim and
    ''' records INOVAR-MIRETEC as creator.
    ''' </summary>
    Private Function CriaCurriculoOficialAntesVersao2010104(ByVal curso As String, ByVal decretolei As String, _
                                          ByVal fkNivelEnsino As Integer, ByVal fkTipoAvaliacao As Integer, ByVal codigoInterno As Integer, _
                                          ByVal acores As Boolean, ByVal fkEscola As Integer) As Boolean

        Dim sql As String

        ' Codigo_Interno is the only duplicate test. Any existing course with this code makes the
        ' method return False and insert nothing.
        Dim dataTableCurso As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno = " & codigoInterno).Tables(0)

        If dataTableCurso.Rows.Count > 0 Then
            Return False
        Else
            ' Abreviatura and SaidaProfissional are written as empty strings, FK_CEFAreaFormacao
            ' as 0 and CursoOficial as 1. The Boolean acores becomes 1 or 0.
            sql = "INSERT INTO C_Curso (Nome, Abreviatura, FK_Escola, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, "
            sql &= "CreatedOn, CreatedBy) VALUES ('" & Replace(curso, "'", "''") & "', '', " & fkEscola & ", '" & Replace(decretolei, "'", "''") & "', " & fkNivelEnsino & ", 1, " & fkTipoAvaliacao & ", 0, " & codigoInterno & ", '', " & If(acores, 1, 0) & ", "
            sql &= "GETDATE(), 'INOVAR-MIRETEC')"

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)

            Return True
        End If

    End Function


    ''' <summary>
    ''' Inserts an official course with school-year bounds of 0. It returns True when a row was
    ''' added and False when the internal code already exists.
    ''' </summary>
    Private Function CriaCurriculoOficial(ByVal curso As String, ByVal decretolei As String, _
                                          ByVal fkNivelEnsino As Integer, ByVal fkTipoAvaliacao As Integer, ByVal codigoInterno As Integer, _
                                          ByVal acores As Boolean, ByVal fkEscola As Integer) As Boolean

        Dim sql As String

        Dim dataTableCurso As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno = " & codigoInterno).Tables(0)

        If dataTableCurso.Rows.Count > 0 Then
            Return False
        Else
            ' Course name and decree are quote-escaped. The other arguments are integers and go in
            ' unquoted.
            sql = "INSERT INTO C_Curso (Nome, Abreviatura, FK_Escola, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, "
            sql &= "CreatedOn, CreatedBy, AnoLectivoInicio, AnoLectivoFim) VALUES ('" & Replace(curso, "'", "''") & "', '', " & fkEscola & ", '" & Replace(decretolei, "'", "''") & "', " & fkNivelEnsino & ", 1, " & fkTipoAvaliacao & ", 0, " & codigoInterno & ", '', " & If(acores, 1, 0) & ", "
            sql &= "GETDATE(), 'INOVAR+AZ', 0, 0)"

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)

            Return True
        End If

    End Function

    ''' <summary>
    ''' Creates a CEF course that carries a training area and a professional outcome text. It uses
    ''' the same Codigo_Interno guard and True/False result as the other creators. The codigoMISI
    ''' argument is not used in the insert.
    ''' </summary>
    Private Function CriaCurriculosCEF(ByVal curso As String, ByVal saidaPro As String, ByVal fkCEFAreaFormacao As Integer, ByVal codigoInterno As Integer, _
                                       ByVal fkNivelEnsino As Integer, ByVal codigoMISI As Integer, ByVal fkTipoAvaliacao As Integer, ByVal acores As Integer) As Boolean

        Dim sql As String

        Dim dataTableCurso As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno = " & codigoInterno).Tables(0)

        If dataTableCurso.Rows.Count > 0 Then
            Return False
        Else
            ' Every CEF course gets the same fixed decree text, whatever the caller passes.
            Dim decretoLei As String = "Despacho Conjunto Nº 453/2004"
            sql = "INSERT INTO C_Curso (Nome, Abreviatura, FK_Escola, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, "
            sql &= "Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim, CreatedOn, CreatedBy) VALUES ('" & Replace(curso, "'", "''") & "', '', " & fkEscola & ", '" & decretoLei & "', " & fkNivelEnsino & ", 1, " & fkTipoAvaliacao & ", " & fkCEFAreaFormacao & ", "
            ' acores is an Integer here and is concatenated as given, unlike the Boolean-to-1/0
            ' mapping in the other creators.
            sql &= codigoInterno & ", '" & Replace(saidaPro, "'", "''") & "', " & acores & ", 0, 0, GETDATE(), 'INOVAR-MIRETEC')"

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)

            Return True
        End If

    End Function

#End Region


End Class
End Namespace
