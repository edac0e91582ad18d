' Applies a dated series of database changes to the Basico connection. Each private Sub either
' adds tables and columns through CriaTabela, CriaCampo and AlterarSchema, or runs raw T-SQL
' through ExecuteSQL and GetDataSet to backfill or repair data for AnoLectivo 2011. The methods
' share no fields, but they work on the same tables, so some steps depend on earlier ones. The
' Publicar columns go on the C_ConfiguracaoAvaliacaoTurma table created in the 06_01 step. The
' 06_08 cleanup reads Nota_CE1_Pontos and Nota_CE2_Pontos, which the 06_05 step adds; without them
' the DataRow lookups throw. SQL is built by concatenating integer keys and fixed literals.
Imports ServiceStack.OrmLite
Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "2012 - Junho"
    ''' <summary>
    ''' Creates the class evaluation configuration table from a map of column name to SQL type.
    ''' Every column is declared nullable, and FK_Turma ties each row to a class.
    ''' </summary>
    Private Sub Actualiza_2012_06_01_11_55_00()
        Dim c As New Dictionary(Of String, String)
        c("Bloquear1P") = "BIT NULL"
        c("Bloquear2P") = "BIT NULL"
        c("Bloquear3P") = "BIT NULL"
        c("UsaProposta") = "BIT NULL"
        c("FK_Turma") = "INT NULL"
        CriaTabela("C_ConfiguracaoAvaliacaoTurma", c)
    End Sub

    ''' <summary>
    ''' Adds two point columns to the secondary grade lines. Their type strings carry no NULL
    ''' qualifier, unlike most columns in this file. The 06_08 step reads both back when it logs
    ''' deleted duplicates.
    ''' </summary>
    Private Sub Actualiza_2012_06_05_11_40_00()
        CriaCampo("Nota_CE1_Pontos", "M_LinhaMatriculaNotasSecundario", "INT")
        CriaCampo("Nota_CE2_Pontos", "M_LinhaMatriculaNotasSecundario", "INT")
    End Sub

    ''' <summary>
    ''' Adds a nullable flag to M_Matricula. It then calls AlterarSchema on the configuration table
    ''' that the 06_01 step created.
    ''' </summary>
    Private Sub Actualiza_2012_06_05_17_00_00()
        CriaCampo("AdmitidoExameCasosEspeciais", "M_Matricula", "BIT NULL")
        AlterarSchema("C_ConfiguracaoAvaliacaoTurma")
    End Sub

    Private Sub Actualiza_2012_06_06_15_20_00()
        Dim sql As String

        ' Sets TransitaExtenso on every enrolment whose class is in AnoLectivo 2011. The subquery
        ' is correlated to the outer row through Fk_Aluno and ordered by PK_Matricula descending.
        ' As a result, TOP 1 takes the value from the student's highest-keyed enrolment.
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "update M_Matricula set TransitaExtenso = ( select top 1 TransitaExtenso inExt from M_Matricula inM join M_Turma inT on inM.FK_Turma = inT.Pk_Turma where outT.AnoLectivo = Int.AnoLectivo and inM.Fk_Aluno = outM.Fk_Aluno order by PK_Matricula desc) from M_Matricula outM join M_Turma outT on outM.FK_Turma = outT.Pk_Turma where outT.AnoLectivo = 2011", 0)

        ' Removes enrolments that have no M_LinhaMatricula row, found through LEFT JOIN ... IS
        ' NULL. Only rows in 2011 classes with FK_Nivel 14, 15 or 16 and created in June 2012 are
        ' removed. For example, a level-15 enrolment created in June 2012 with no lines is
        ' deleted, while the same enrolment created in July 2012 is kept.
        sql = "DELETE M_Matricula FROM M_Matricula M JOIN M_Turma ON FK_Turma = PK_Turma LEFT JOIN M_LinhaMatricula ON PK_Matricula = FK_Matricula " & _
            "WHERE PK_LinhaMatricula IS NULL AND AnoLectivo = 2011 AND FK_Nivel IN (14, 15, 16) AND MONTH(M.CreatedOn) = 6 AND YEAR(M.CreatedOn) = 2012"
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)
    End Sub

    ''' <summary>
    ''' Creates the enrolment-to-class evaluation table and a lookup table. Only when CriaTabela for
    ''' the lookup returns True does it seed five evaluation texts and backfill enrolment/class
    ''' pairs. If it returns False, nothing is inserted.
    ''' </summary>
    Private Sub Actualiza_2012_06_07_19_20_00()
        CriaTabela("M_AvaliacaoMatriculaTurma")

        Dim c As New Dictionary(Of String, String)
        c("Avaliacao") = "VARCHAR(4000) NULL"
        If CriaTabela("D_AvaliacaoMatricula", c) Then
            ' The five INSERTs are joined with semicolons and sent as one batch in a single
            ' ExecuteSQL call.
            Dim sql As String = "INSERT INTO D_AvaliacaoMatricula (Avaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Transita', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ'); "
            sql &= "INSERT INTO D_AvaliacaoMatricula (Avaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Não transita', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ'); "
            sql &= "INSERT INTO D_AvaliacaoMatricula (Avaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Concluiu', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ'); "
            sql &= "INSERT INTO D_AvaliacaoMatricula (Avaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Não Concluiu', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ'); "
            sql &= "INSERT INTO D_AvaliacaoMatricula (Avaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Situação Pendente', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ'); "
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)

            ' The class comes from the curricular offering (o.FK_Turma), not from
            ' M_Matricula.FK_Turma. So an enrolment whose lines point at offerings in several
            ' classes gives one row per class, and DISTINCT collapses repeats from multiple lines.
            ' The filter uses FK_Ano here, whereas the 06_06 deletion uses FK_Nivel.
            sql = "SELECT DISTINCT PK_Matricula, PK_Turma "
            sql &= "FROM M_Matricula "
            sql &= "JOIN M_LinhaMatricula ON PK_Matricula = FK_Matricula "
            sql &= "JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno "
            sql &= "JOIN M_OfertaCurricular o ON FK_OfertaCurricular = PK_OfertaCurricular "
            sql &= "JOIN M_Turma ON o.FK_Turma = PK_Turma "
            sql &= "WHERE AnoLectivo = 2011 AND FK_Ano IN (14, 15, 16)"

            Dim dt As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sql).Tables(0)

            ' For each enrolment key, dt.Select pulls back its rows and one insert is issued per
            ' row. Because the query is DISTINCT on both columns, this produces exactly one
            ' M_AvaliacaoMatriculaTurma row per enrolment/class pair.
            Dim lstMatriculas = InovarMais.Core.Extensions.Data.DataTables.Distinct(Of Integer)(dt, "PK_Matricula")
            For Each pkMatricula In lstMatriculas
                Dim rows() As DataRow = dt.Select("PK_Matricula = " & pkMatricula)

                For Each row In rows
                    ' Example: enrolment 7 with offerings in classes 3 and 4 produces inserts (7,
                    ' 3) and (7, 4).
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "INSERT INTO M_AvaliacaoMatriculaTurma (FK_Matricula, FK_Turma) VALUES (" & pkMatricula & ", " & row("PK_Turma") & ")", 0)
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removes duplicate secondary grade rows. First it finds grade lines that have more than one
    ''' M_LinhaMatriculaNotasSecundario row. For each such line, it keeps the first row returned and
    ''' deletes the rest one by one. Each deleted row's values are written to D_Log so they can be
    ''' recovered by hand.
    ''' </summary>
    Private Sub Actualiza_2012_06_08_16_00_00()
        Dim sql As String = "SELECT PK_LinhaMatriculaNota "
        sql &= "FROM M_LinhaMatriculaNotas "
        sql &= "JOIN M_LinhaMatriculaNotasSecundario ON PK_LinhaMatriculaNota = Fk_LinhaMatriculaNotas "
        sql &= "GROUP BY PK_LinhaMatriculaNota "
        sql &= "HAVING COUNT(Fk_LinhaMatriculaNotas) > 1"

        Dim dt1 As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sql).Tables(0)

        Dim lstLinhasNotas = InovarMais.Core.Extensions.Data.DataTables.Distinct(Of Integer)(dt1, "PK_LinhaMatriculaNota")
        For Each pkLineMatNot In lstLinhasNotas
            ' This reloads all secondary rows of one grade line. There is no ORDER BY, so which
            ' row counts as first depends on the order the server returns.
            sql = "SELECT * FROM M_LinhaMatriculaNotasSecundario WHERE Fk_LinhaMatriculaNotas = " & pkLineMatNot

            Dim dt As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sql).Tables(0)
            ' If the count is no longer above one when reloaded, the group is left untouched.
            If dt.Rows.Count > 1 Then
                Dim c = 0
                For Each row As DataRow In dt.Rows
                    c += 1

                    If c = 1 Then
                    Else
                        ' Values are read through TryGetValue with 0 or empty-string defaults.
                        ' This way a DBNull column still yields something to concatenate into the
                        ' log text.
                        Dim pCompare = TryGetValue(row("Pk_LinhaMatriculaNotasSecundario"), 0)
                        Dim pkLinhaMatrNotas = TryGetValue(row("Fk_LinhaMatriculaNotas"), 0)

                        Dim notaCF = TryGetValue(row("NotaCF"), "")
                        Dim nota_CE_1_1 = TryGetValue(row("Nota_CE_1_1"), "")
                        Dim nota_CE_1_2 = TryGetValue(row("Nota_CE_1_2"), "")
                        Dim nota_CE_2 = TryGetValue(row("Nota_CE_2"), "")
                        Dim nota_CIF = TryGetValue(row("Nota_CIF"), "")
                        Dim nota_CFD = TryGetValue(row("Nota_CFD"), "")
                        Dim FK_Avaliacao = TryGetValue(row("FK_Avaliacao"), 0)
                        Dim nota_CE1_Pontos = TryGetValue(row("Nota_CE1_Pontos"), "")
                        Dim nota_CE2_Pontos = TryGetValue(row("Nota_CE2_Pontos"), "")

                        ' A row whose key reads as 0 is neither deleted nor logged.
                        If pCompare = 0 Then Continue For

                        ' The row is deleted before its log entry is inserted, and the two
                        ' statements are separate ExecuteSQL calls.
                        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "DELETE FROM M_LinhaMatriculaNotasSecundario WHERE Pk_LinhaMatriculaNotasSecundario = " & pCompare, 0)

                        sql = "INSERT INTO D_Log (IP, Tipo, Descricao, CreatedOn, CreatedBy) VALUES "
                        ' The description joins the key, the parent key and all grade fields with
                        ' "; ". Single quotes are doubled so that a quote inside a grade value
                        ' cannot end the SQL literal.
                        sql &= "('', 'Apaga registo repetido na M_LinhaMatriculaNotasSecundario', '" & (pCompare & "; " & pkLinhaMatrNotas & "; " & notaCF & "; " & nota_CE_1_1 & "; " _
                               & nota_CE_1_2 & "; " & nota_CE_2 & "; " & nota_CIF & "; " & nota_CFD & "; " & FK_Avaliacao & "; " & nota_CE1_Pontos & "; " & nota_CE2_Pontos).Replace("'", "''") & "', GETDATE(), 'INOVAR+AZ')"
                        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)
                    End If
                Next
            End If
        Next
    End Sub

#End Region

#Region "2012 - Junho - Renovações"
    ''' <summary>
    ''' Adds three per-period publish flags to the configuration table created in the 06_01 step,
    ''' alongside its three Bloquear flags.
    ''' </summary>
    Private Sub Actualiza_2012_06_15_11_40_00()
        CriaCampo("Publicar1P", "C_ConfiguracaoAvaliacaoTurma", "BIT NULL")
        CriaCampo("Publicar2P", "C_ConfiguracaoAvaliacaoTurma", "BIT NULL")
        CriaCampo("Publicar3P", "C_ConfiguracaoAvaliacaoTurma", "BIT NULL")
    End Sub

    ''' <summary>
    ''' Adds two school-change text columns to M_RenovacaoMatricula. It then creates six tables by
    ''' name alone, with no column map, unlike the 06_01 and 06_07 calls.
    ''' </summary>
    Private Sub Actualiza_2012_06_18_11_20_00()
        CriaCampo("MudarEscola3", "M_RenovacaoMatricula", "VARCHAR(255)")
        CriaCampo("MudarEscola4", "M_RenovacaoMatricula", "VARCHAR(255)")

        CriaTabela("M_RenovacaoMatricula9ano")
        CriaTabela("M_RenovacaoMatricula10ano")
        CriaTabela("M_RenovacaoMatricula12ano")
        CriaTabela("M_PreMatriculasDisciplinas10ano")
        CriaTabela("M_PreMatriculasDisciplinas12ano")
        CriaTabela("C_DisciplinasSecundarioOfertaEscola")
    End Sub

    Private Sub Actualiza_2012_06_27_10_00_00()
        CriaCampo("Uso9Ano", "C_DisciplinasOfertaEscola", "BIT NULL")
    End Sub

    Private Sub Actualiza_2012_06_27_22_50_00()
        CriaCampo("FK_AlineaAverbamento", "M_Matricula", "INT NULL")
    End Sub

    ''' <summary>
    ''' For 2011 classes with FK_Ano 14, 15 or 16, this inserts a secondary grade row holding only
    ''' Fk_LinhaMatriculaNotas. It does so for each grade line that has none, so each such grade
    ''' line gets one. Lines that already have a secondary row are excluded by the LEFT JOIN ... IS
    ''' NULL test, so this step adds no duplicates of the kind the 06_08 step deletes.
    ''' </summary>
    Private Sub Actualiza_2012_06_29_18_40_00()
        Dim sql As String
        sql = "INSERT INTO M_LinhaMatriculaNotasSecundario "
        sql &= "(Fk_LinhaMatriculaNotas) "
        sql &= "SELECT PK_LinhaMatriculaNota "
        sql &= "FROM M_Turma "
        sql &= "JOIN M_Matricula ON PK_Turma = FK_Turma "
        sql &= "JOIN M_LinhaMatricula ON PK_Matricula = FK_Matricula "
        sql &= "JOIN M_LinhaMatriculaNotas ON PK_LinhaMatricula = FK_LinhaMatricula "
        sql &= "LEFT JOIN M_LinhaMatriculaNotasSecundario ON PK_LinhaMatriculaNota = Fk_LinhaMatriculaNotas "
        sql &= "WHERE Pk_LinhaMatriculaNotasSecundario IS NULL AND FK_Ano IN (14, 15, 16) AND AnoLectivo = 2011"
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql, 0)
    End Sub

    ''' <summary>
    ''' Defines four optional-subject curricula. Each matrix and distribution entry is added only
    ''' when CriaCurriculoOficial for its curriculum returns True. Every entry passes a one-element
    ''' list of Double. Only GEO, HIS, FIL and ECO pass Enumeracoes.Ciclos.Secundario; the rest pass
    ''' 0.
    ''' </summary>
    Private Sub Actualiza_2012_07_05_16_10_00()
        'Optativas para 10º
        If CriaCurriculoOficial("OP-I Portaria Nº64/2011", "Portaria Nº64/2011", 6, 5, Enumeracoes.Cursos.DisciplinasOpcao10_I, True, 1) Then
            ' The list values in this block add up to 3 + 3 + 1.5 + 4 × 1.5 + 1.5 + 1.5 + 1 + 2 =
            ' 19.5.
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 168, 0, "", "", 0, New List(Of Double) From {3}) 'PORT
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 5, 0, "", "", 0, New List(Of Double) From {3}) 'MAT
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 38, 0, "", "", 0, New List(Of Double) From {1.5}) 'FQ
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 13, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'GEO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 14, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'HIS
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 15, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'FIL
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 16, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'ECO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 171, 0, "", "", 0, New List(Of Double) From {1.5}) 'BIO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 20, 0, "", "", 0, New List(Of Double) From {1.5}) 'ING
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 40, 0, "", "", 0, New List(Of Double) From {1}) 'ART
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_I, 172, 0, "", "", 0, New List(Of Double) From {2}) 'EMRA
        End If

        ' This block differs from OP-I only in FQ (2 instead of 1.5) and ART (0.5 instead of 1),
        ' so its list values still add up to 19.5.
        If CriaCurriculoOficial("OP-II Portaria Nº64/2011", "Portaria Nº64/2011", 11, 5, Enumeracoes.Cursos.DisciplinasOpcao10_II, True, 1) Then
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 168, 0, "", "", 0, New List(Of Double) From {3}) 'PORT
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 5, 0, "", "", 0, New List(Of Double) From {3}) 'MAT
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 38, 0, "", "", 0, New List(Of Double) From {2}) 'FQ
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 13, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'GEO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 14, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'HIS
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 15, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'FIL
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 16, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'ECO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 171, 0, "", "", 0, New List(Of Double) From {1.5}) 'BIO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 20, 0, "", "", 0, New List(Of Double) From {1.5}) 'ING
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 40, 0, "", "", 0, New List(Of Double) From {0.5}) 'ART
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao10_II, 172, 0, "", "", 0, New List(Of Double) From {2}) 'EMRA
        End If

        'Optativas para 12º
        If CriaCurriculoOficial("OP-III Portaria Nº64/2011", "Portaria Nº64/2011", 12, 5, Enumeracoes.Cursos.DisciplinasOpcao12_III, True, 1) Then
            ' The twelfth-year set adds FQA (42) and BGA (43) in place of FQ. Its values add up to
            ' 2.5 + 2.5 + 1.5 + 6 + 1.5 + 1 + 1.5 + 0.5 + 2.5 = 19.5.
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 168, 0, "", "", 0, New List(Of Double) From {2.5}) 'PORT
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 5, 0, "", "", 0, New List(Of Double) From {2.5}) 'MAT
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 42, 0, "", "", 0, New List(Of Double) From {1.5}) 'FQA
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 13, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'GEO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 14, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'HIS
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 15, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'FIL
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 16, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'ECO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 43, 0, "", "", 0, New List(Of Double) From {1.5}) 'BGA
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 171, 0, "", "", 0, New List(Of Double) From {1}) 'BIO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 20, 0, "", "", 0, New List(Of Double) From {1.5}) 'ING
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 40, 0, "", "", 0, New List(Of Double) From {0.5}) 'ART
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_III, 172, 0, "", "", 0, New List(Of Double) From {2.5}) 'EMRA
        End If

        ' Every subject id, cycle and list value here is the same as in the OP-III block. Only the
        ' curriculum names, the number passed third and the Enumeracoes.Cursos value differ.
        If CriaCurriculoOficial("OP-PROF Portaria Nº64/2011", "Portaria Nº64/2011", 13, 5, Enumeracoes.Cursos.DisciplinasOpcao12_Prof, True, 1) Then
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 168, 0, "", "", 0, New List(Of Double) From {2.5}) 'PORT
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 5, 0, "", "", 0, New List(Of Double) From {2.5}) 'MAT
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 42, 0, "", "", 0, New List(Of Double) From {1.5}) 'FQA
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 13, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'GEO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 14, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'HIS
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 15, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'FIL
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 16, Enumeracoes.Ciclos.Secundario, "", "", 0, New List(Of Double) From {1.5}) 'ECO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 43, 0, "", "", 0, New List(Of Double) From {1.5}) 'BGA
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 171, 0, "", "", 0, New List(Of Double) From {1}) 'BIO
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 20, 0, "", "", 0, New List(Of Double) From {1.5}) 'ING
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 40, 0, "", "", 0, New List(Of Double) From {0.5}) 'ART
            CriaMatrizEDistribuicaoCurricular(Enumeracoes.Cursos.DisciplinasOpcao12_Prof, 172, 0, "", "", 0, New List(Of Double) From {2.5}) 'EMRA
        End If
    End Sub

#End Region

End Class
End Namespace
