' Private update steps of ActualizacaoService that change the Ident database schema and backfill
' its data, each step a method named by a timestamp. Most steps call CriaCampo, CriaTabela or
' EliminaCampo, then run SQL through the class's query helpers. Steps that read or join the
' Galmelio database first check CanConnectTo(BdItem.Galmelio), and some skip only the
' Galmelio-dependent statements. Audit columns are stamped with a "GALMELIO+AZ - Ident - " string
' built from the versao argument. One step rebuilds H_Horario by dropping it and calling the
' earlier step that creates and fills it.
Imports InovarMais.Avaliacoes
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Web

Namespace LorroTix.TORMERIO
    Partial Friend Class ActualizacaoService

        ''' <summary>
        ''' Fills MediaAcesso only for rows where it is still NULL, so a rerun leaves rows computed
        ''' earlier untouched. The weighted average is kept to one decimal and stored multiplied by
        ''' ten. Example: ECT 14 and PAF 12 give MCE 13.4; Sociocultural 15, Cientifica 13 and
        ''' Tecnologica 14 give (15+13+28+13.4)/5 = 13.88, rounded to 13.9 and stored as 139.
        ''' </summary>
        Private Sub Actualiza_2012_08_02_17_30_00(versao As String)

            CriaCampo("MediaAcesso", "D_HabilitacoesCEFTipo5e6", "INT NULL")

            Using dt = GetDataSet(Ident, "SELECT PK_HabilitacoesCEFTipo5e6, ECT, PAF, MediaSociocultural, MediaCientifica, MediaTecnologica FROM D_HabilitacoesCEFTipo5e6 WHERE MediaAcesso IS NULL").Tables(0)

                Dim sql = ""

                For Each row As DataRow In dt.Rows
                    ' Missing values fall back to 0, and a 0 selects which formula applies below.
                    Dim idHabilitacoes = row.Try("PK_HabilitacoesCEFTipo5e6", 0)
                    Dim ECT = row.Try(Of Double)("ECT", CDbl(0))
                    Dim PAF = row.Try(Of Double)("PAF", CDbl(0))
                    Dim Sociocultural = row.Try(Of Double)("MediaSociocultural", CDbl(0))
                    Dim Cientifica = row.Try(Of Double)("MediaCientifica", CDbl(0))
                    Dim Tecnologica = row.Try(Of Double)("MediaTecnologica", CDbl(0))

                    ' MCE weights ECT at 70% and PAF at 30%, rounded half away from zero to one
                    ' decimal.
                    Dim MCE As Double = Math.Round((0.7 * ECT) + (0.3 * PAF), 1, MidpointRounding.AwayFromZero)
                    Dim MediaAcesso As Double = 0
                    ' The full formula counts Tecnologica twice and divides by 5, and it needs all
                    ' four components above zero.
                    If Sociocultural > 0 AndAlso Cientifica > 0 AndAlso Tecnologica > 0 AndAlso MCE > 0 Then
                        MediaAcesso = Math.Round((Sociocultural + Cientifica + (2 * Tecnologica) + MCE) / 5, 1, MidpointRounding.AwayFromZero)
                    ElseIf Tecnologica = 0 OrElse MCE = 0 Then
                        MediaAcesso = Math.Round((Sociocultural + Cientifica) / 2, 1, MidpointRounding.AwayFromZero)
                    End If
                    ' Multiplying by ten turns the one-decimal result into a whole number for the
                    ' column.
                    MediaAcesso *= 10

                    ' The UPDATEs are collected into a single batch string and executed together
                    ' after the loop.
                    sql &= "UPDATE D_HabilitacoesCEFTipo5e6 SET MediaAcesso = " & CStr(MediaAcesso) & ", ModifiedBy = @Versao, ModifiedOn = GETDATE() WHERE PK_HabilitacoesCEFTipo5e6 = " & idHabilitacoes & "; "

                Next

                X(Ident, sql, 60000, (New SqlClient.SqlParameter() {Parameter("Versao", "GALMELIO+AZ - Ident - " + versao)}).ToList())

            End Using

        End Sub

        ''' <summary>
        ''' Runs an earlier step first. It then copies rows whose three grade columns are all NULL,
        ''' empty or '0' into a new backup table before deleting them. SELECT INTO creates that
        ''' table, so the copy must come before the delete, and the table must not already exist.
        ''' </summary>
        Private Sub Actualiza_2012_08_07_17_00_00()

            Actualiza_2012_01_27_14_35_00()

            ExecuteSQL(Ident, "select * into d_habilitacoes3ciclonotas_tmp_apagadas from d_habilitacoes3ciclonotas where (nota7ano is null or nota7ano = '' or nota7ano = '0') and (nota8ano is null or nota8ano = '' or nota8ano = '0') and (nota9ano is null or nota9ano = '' or nota9ano = '0') ", 0)
            ExecuteSQL(Ident, "delete from d_habilitacoes3ciclonotas where (nota7ano is null or nota7ano = '' or nota7ano = '0') and (nota8ano is null or nota8ano = '' or nota8ano = '0') and (nota9ano is null or nota9ano = '' or nota9ano = '0') ", 0)

        End Sub

        Private Sub Actualiza_2012_08_29_16_47_00()

            ' Every existing school is set to 1 only when CriaCampo returns True, so a rerun does
            ' not reset values edited later.
            If CriaCampo("RegistoAutomatico", "D_EscolasAgrupamento", "BIT NULL") Then
                ExecuteSQL(Ident, "UPDATE D_EscolasAgrupamento SET RegistoAutomatico = 1", 0)
            End If

        End Sub

        Private Sub Actualiza_2012_09_06_19_27_00()

            ' The table is created only when it is absent, which keeps the step repeatable.
            If Not VerificaExisteTabela("_NomeBdIdent") Then
                ExecuteSQL(Ident, "CREATE TABLE [dbo].[_NomeBdIdent] (ID TINYINT)", 0)
            End If

        End Sub

        Private Sub Actualiza_2013_02_07_09_15_00()

            CriaCampo("NISS", "F_Fornecedor", "VARCHAR(20) NULL")

        End Sub

        Private Sub Actualiza_2013_03_11_11_40_00()

            CriaCampo("NomeTurma", "D_PercursoEscolarAluno", "VARCHAR(250)")
            CriaCampo("Media", "D_PercursoEscolarAluno", "FLOAT")
            CriaCampo("NumeroNegativas", "D_PercursoEscolarAluno", "INT")

        End Sub

        Private Sub Actualiza_2013_03_14_16_20_00()

            ' Removes every ".." pair from OutroDocIdent. For example, "12..34" becomes "1234",
            ' and "..." becomes ".".
            X(Ident, "UPDATE I_IdentAluno SET OutroDocIdent = REPLACE(OutroDocIdent, '..', '')", EmptyParam)

        End Sub

        Private Sub Actualiza_2013_03_25_15_21_00()

            CriaAnoEscolar(47, 1, 1, 27, "CEF 4", "Curso de Educação e Formação Tipo 4")

        End Sub

        ''' <summary>
        ''' Creates H_Horario and fills it from the per-turma and per-teacher timetable tables. It
        ''' then derives school acronyms and copies lesson start and end times into the two source
        ''' tables. Statements that join the Galmelio schema run only when that database was
        ''' reachable at the start. Steps that use only Ident tables always run.
        ''' </summary>
        Private Sub Actualiza_2013_03_26_20_30_00(versao As String)

            Dim dbGalmelio = CanConnectTo(BdItem.Galmelio)

            Dim commandTimeout = 500

            Dim cols = New Dictionary(Of String, String)
            cols("Dia") = "DATETIME"
            cols("HoraInicio") = "VARCHAR(10)"
            cols("HoraTermo") = "VARCHAR(10)"
            cols("NumeroTurno") = "INT"
            cols("GrupoApoio") = "VARCHAR(150)"
            cols("FK_Professor") = "INT"
            cols("FK_Turma") = "INT"
            cols("FK_Disciplina") = "INT"
            cols("FK_GrupoOpcaoDisciplinar") = "INT"
            cols("FK_ActividadeNaoLectiva") = "INT"
            cols("FK_Sala") = "INT"

            ' If CriaTabela returns False, the whole method stops here. The inserts, the acronyms,
            ' the time columns and O_LogOficios are then all skipped.
            If Not CriaTabela("H_Horario", cols) Then Return

            Dim modBy = "GALMELIO+AZ - Ident - " + versao
            ' The schema prefix has the form "<Galmelio database name>.dbo". It replaces {0} in
            ' the first insert and is concatenated into the time update.
            Dim schema = GetBdName(BdItem.Galmelio) + ".dbo"

            ' The LEFT JOIN to M_OfertaProfessor keeps turnos that have no teacher, and ISNULL
            ' stores their FK_Professor as 0. FK_ActividadeNaoLectiva is 0 for these lesson rows.
            Dim sql As String
            '1.. registos com turma
            sql = "INSERT INTO H_Horario (Dia, HoraInicio, HoraTermo, NumeroTurno, GrupoApoio, FK_Professor, FK_Turma, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_ActividadeNaoLectiva, FK_Sala, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                "SELECT CAST(Data AS DATETIME) Data, TLT.HoraInicio, TLT.HoraTermo, Numero, '', ISNULL(FK_Professor, 0), TLT.FK_Turma, FK_Disciplina, FK_GrupoOpcaoDisciplinar, 0, FK_Sala, GETDATE(), @modBy, GETDATE(), @modBy " &
                "FROM H_HorarioDatas HD " &
                "JOIN {0}.D_TempoLectivoTurma TLT ON HD.FK_Turma = TLT.FK_Turma AND HD.TempoLectivo = TLT.Tempo " &
                "JOIN {0}.M_OfertaTurno OT ON HD.FK_OfertaTurno = OT.PK_OfertaTurno " &
                "JOIN {0}.M_OfertaCurricular OC ON OT.FK_OfertaCurricular = OC.PK_OfertaCurricular " &
                "JOIN {0}.C_MatrizCurricular MC ON OC.FK_MatrizCurricular = MC.PK_MatrizCurricular " &
                "LEFT JOIN {0}.M_OfertaProfessor OP ON OT.PK_OfertaTurno = OP.FK_OfertaTurno"
            If dbGalmelio Then
                X(Ident,
                  String.Format(sql, schema),
                  commandTimeout,
                  (New SqlClient.SqlParameter() {Parameter("modBy", modBy)}).ToList())
            End If


            ' 2.. registos com actividades não lectivas
            sql = "INSERT INTO H_Horario (Dia, HoraInicio, HoraTermo, NumeroTurno, GrupoApoio, FK_Professor, FK_Turma, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_ActividadeNaoLectiva, FK_Sala, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                "SELECT CAST(Data AS DATETIME) Data, ALTL.HoraInicio, ALTL.HoraTermo, 0, '', FK_Professor, 0, 0, 0, FK_ActividadeNaoLectiva, 0, GETDATE(), @modBy, GETDATE(), @modBy " &
                "FROM H_HorarioProfessor HP " &
                "JOIN D_AnoLectivoTempoLectivo ALTL ON HP.TempoLectivo = ALTL.Tempo " &
                "WHERE ALTL.FK_AnoLectivo = 1 AND ALTL.FK_EscolaAgrupamentoNivelEnsino = 0 AND HP.FK_Professor > 0 AND HP.FK_ActividadeNaoLectiva > 0"
            ' Non-teaching activity rows come only from local tables, so they are inserted even
            ' without Galmelio. Turma, discipline, group and room are stored as 0. Only time slots
            ' with FK_AnoLectivo 1 and FK_EscolaAgrupamentoNivelEnsino 0 are joined.
            X(Ident,
                  sql,
                  commandTimeout,
                  (New SqlClient.SqlParameter() {Parameter("modBy", modBy)}).ToList())

            ' 3... obter siglas para todas as escolas
            If CriaCampo("Sigla", "D_EscolasAgrupamento", "VARCHAR(50)") Then
                ' The acronym is the first letter of each trimmed word longer than two characters,
                ' joined by dots. For example, "Escola Básica de Vila Nova" drops "de" and gives
                ' "E.B.V.N".
                Using dt = Q(Ident, "SELECT PK_EscolaAgrupamento, NomeEscola FROM D_EscolasAgrupamento", EmptyParam)
                    For Each row As DataRow In dt.Rows
                        Dim nomeEscola = row.Try(Of String)("NomeEscola", "")
                        ' Schools with an empty name are skipped and keep a NULL Sigla.
                        If nomeEscola = "" Then Continue For
                        Dim words = Split(nomeEscola, " ")
                        Dim letters = words.
                            Where(Function(x) Trim(x).Length > 2).
                            Select(Function(x) Trim(x)(0).ToString)
                        Dim sigla = String.Join(".", letters)

                        ' The key is concatenated into the SQL text, and the acronym and author
                        ' are passed as parameters.
                        X(Ident, "UPDATE D_EscolasAgrupamento SET Sigla = @sigla, ModifiedBy = @modBy, ModifiedOn = GETDATE() WHERE PK_EscolaAgrupamento = " & row("PK_EscolaAgrupamento"),
                          Parameter("sigla", sigla),
                          Parameter("modBy", modBy))
                    Next
                End Using
            End If

            ' 4...campo calculado para horas na tabela H_HorarioDatas
            CriaCampo("HoraInicio", "H_HorarioDatas", "VARCHAR(50)")
            ' The times are copied from the turma's D_TempoLectivoTurma slot, reached through
            ' M_OfertaTurno and M_OfertaCurricular in the Galmelio schema. This happens only when
            ' Galmelio is reachable.
            CriaCampo("HoraTermo", "H_HorarioDatas", "VARCHAR(50)")
            If dbGalmelio Then
                X(Ident,
                  "UPDATE H_HorarioDatas SET " &
                    "HoraInicio = TLT.HoraInicio, " &
                    "HoraTermo = TLT.HoraTermo, " &
                    "ModifiedBy = @modBy, " &
                    "ModifiedOn = GETDATE() " &
                    "FROM H_HorarioDatas H " &
                    "JOIN " & schema & ".M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno " &
                    "JOIN " & schema & ".M_OfertaCurricular OC ON FK_OfertaCurricular = PK_OfertaCurricular " &
                    "JOIN " & schema & ".D_TempoLectivoTurma TLT ON TempoLectivo = TLT.Tempo AND OC.FK_Turma = TLT.FK_Turma",
                  commandTimeout,
                  (New SqlClient.SqlParameter() {Parameter("modBy", modBy)}).ToList())
            End If

            ' 5..campo calculado para horas na tabela H_HorarioProfessor
            CriaCampo("HoraInicio", "H_HorarioProfessor", "VARCHAR(50)")
            ' Teacher timetable times come from the local D_AnoLectivoTempoLectivo, limited to
            ' FK_EscolaAgrupamentoNivelEnsino 0, and are updated whether or not Galmelio is
            ' reachable.
            CriaCampo("HoraTermo", "H_HorarioProfessor", "VARCHAR(50)")
            X(Ident,
              "UPDATE H_HorarioProfessor SET " &
                    "HoraInicio = TL.HoraInicio, " &
                    "HoraTermo = TL.HoraTermo, " &
                    "ModifiedBy = @modBy, " &
                    "ModifiedOn = GETDATE() " &
                    "FROM H_HorarioProfessor " &
                    "JOIN D_AnoLectivoTempoLectivo TL ON TempoLectivo = Tempo " &
                    "WHERE FK_EscolaAgrupamentoNivelEnsino = 0",
              commandTimeout,
              (New SqlClient.SqlParameter() {Parameter("modBy", modBy)}).ToList())

            ' 6... outros
            CriaTabela("O_LogOficios")

        End Sub

        ''' <summary>
        ''' Creates a timetable table with the same layout as H_Horario, except that FK_Modulo and
        ''' FK_GrupoOpcaoModular replace the discipline and option-group columns.
        ''' </summary>
        Private Sub Actualiza_2013_04_02_18_00_00(versao As String)

            Dim commandTimeout = 500

            Dim cols = New Dictionary(Of String, String)
            cols("Dia") = "DATETIME"
            cols("HoraInicio") = "VARCHAR(10)"
            cols("HoraTermo") = "VARCHAR(10)"
            cols("NumeroTurno") = "INT"
            cols("GrupoApoio") = "VARCHAR(150)"
            cols("FK_Professor") = "INT"
            cols("FK_Turma") = "INT"
            cols("FK_Modulo") = "INT"
            cols("FK_GrupoOpcaoModular") = "INT"
            cols("FK_ActividadeNaoLectiva") = "INT"
            cols("FK_Sala") = "INT"

            CriaTabela("H_HorarioModulos", cols)

        End Sub

        ''' <summary>
        ''' Drops three old H_Horario columns. If the table already has a Dia column, it is treated
        ''' as current and the step ends. Otherwise the table is dropped and rebuilt by rerunning
        ''' the creation and fill step.
        ''' </summary>
        Private Sub Actualiza_2013_04_04_12_00_00(versao As String)

            EliminaCampo("fk_HorarioTurma", "H_Horario")
            EliminaCampo("fk_Tempo", "H_Horario")
            EliminaCampo("DiaSemana", "H_Horario")

            If VerificaExisteCampoTabela("H_Horario", "Dia") Then Return

            EliminaTabela("H_Horario")
            Actualiza_2013_03_26_20_30_00(versao)

        End Sub

        ''' <summary>
        ''' Removes duplicate H_Horario rows created within a fixed CreatedOn window. Each group of
        ''' identical timetable values found more than once is serialized into D_Log in Galmelio.
        ''' One row of the group is kept and the others are deleted.
        ''' </summary>
        Private Sub Actualiza_2013_04_08_18_30_00(versao As String)

            Dim modBy = "GALMELIO+AZ - Ident - " + versao

            Using dt = Q(Ident, "SELECT Dia, HoraInicio, HoraTermo, NumeroTurno, GrupoApoio, FK_Professor, FK_Turma, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_ActividadeNaoLectiva FROM H_Horario WHERE CreatedOn BETWEEN '20130404' AND '20130411' GROUP BY Dia, HoraInicio, HoraTermo, NumeroTurno, GrupoApoio, FK_Professor, FK_Turma, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_ActividadeNaoLectiva HAVING COUNT(PK_Horario) > 1", EmptyParam)

                For Each row As DataRow In dt.Rows

                    Dim parts As New List(Of String)

                    ' Each selected column becomes one equality condition. DBNull becomes IS NULL,
                    ' strings have their quotes doubled, and dates become a yyyyMMdd literal that
                    ' drops any time part. A value of any other type adds no condition.
                    For Each col As DataColumn In dt.Columns
                        Dim val = row(col)
                        ' A DBNull value matches only rows where that column is NULL, as in the
                        ' GROUP BY above.
                        If val Is DBNull.Value Then
                            parts.Add("{0} IS NULL".FormatWith(col.ColumnName))
                        ElseIf TypeOf (val) Is Integer Then
                            parts.Add("{0} = {1}".FormatWith(col.ColumnName, CType(val, String)))
                        ElseIf TypeOf (val) Is String Then
                            parts.Add("{0} = '{1}'".FormatWith(col.ColumnName, Replace(CType(val, String), "'", "''")))
                        ElseIf TypeOf (val) Is Date Then
                            parts.Add("{0} = '{1}'".FormatWith(col.ColumnName, CType(val, Date).ToString("yyyyMMdd")))
                        End If
                    Next

                    ' Rows come back with the highest PK_Horario first, which decides which id is
                    ' listed first.
                    Using dt2 = Q(Ident, "SELECT * FROM H_Horario WHERE {0} ORDER BY PK_Horario DESC".FormatWith(String.Join(" AND ", parts)), EmptyParam)
                        dt2.TableName = "H_Horario"

                        ' The whole matching set is logged before anything is deleted, so the
                        ' removed rows can be recovered from D_Log.
                        X(BdItem.Galmelio, "INSERT INTO D_Log (IP, Tipo, Descricao, CreatedOn, CreatedBy) VALUES ('127.0.0.1', 'Actualiza_2013_04_08_18_30_00', '{0}', GETDATE(), '{1}')".FormatWith(Replace(dt2.Serialize, "'", "''"), Replace(modBy, "'", "''")), EmptyParam)

                        Dim ids = dt2.Distinct("PK_Horario")
                        ' The first id is removed from the list, so one row of each duplicate
                        ' group survives the delete.
                        ids.RemoveAt(0)

                        X(Ident, "DELETE H_Horario WHERE PK_Horario IN " & BuildIN(ids, ""), EmptyParam)

                    End Using

                Next

            End Using

        End Sub

        Private Sub Actualiza_2013_04_10_20_20_00()

            CloneTable("D_HabilitacoesSecundario")
            CloneTable("D_HabilitacoesSecundarioNotas")

        End Sub

        ''' <summary>
        ''' Adds FK_TipoDisciplina. When Galmelio is reachable, it fills the column from the
        ''' curricular matrix by matching discipline, turma, turno number and option group. Rows
        ''' with no entry in C_CorrespondenciaTipoDisciplinasSecundario get 0. Only rows still NULL
        ''' are touched, so reruns skip filled rows.
        ''' </summary>
        Private Sub Actualiza_2013_05_03_10_00_00(versao As String)

            CriaCampo("FK_TipoDisciplina", "H_Horario", "INT")

            If Not CanConnectTo(BdItem.Galmelio) Then Return

            ' The statement runs on Galmelio, so here the prefix is the Ident database name, used
            ' to reach its H_Horario.
            Dim schema = GetBdName(Ident)

            X(BdItem.Galmelio,
              ("UPDATE {0}.dbo.H_Horario SET FK_TipoDisciplina = ISNULL(ctd.FK_TipoDisciplina, 0), ModifiedBy = '{1}', ModifiedOn = GETDATE() " &
              "FROM C_MatrizCurricular mc " &
              "JOIN M_OfertaCurricular oc ON PK_MatrizCurricular = oc.FK_MatrizCurricular " &
              "JOIN M_OfertaTurno ot ON PK_OfertaCurricular = FK_OfertaCurricular " &
              "JOIN {0}.dbo.H_Horario h ON mc.FK_Disciplina = h.FK_Disciplina AND oc.FK_Turma = h.FK_Turma AND ot.Numero = h.NumeroTurno AND mc.FK_GrupoOpcaoDisciplinar = h.FK_GrupoOpcaoDisciplinar " &
              "LEFT JOIN C_CorrespondenciaTipoDisciplinasSecundario ctd ON PK_MatrizCurricular = ctd.Fk_MatrizCurricular " &
              "WHERE h.FK_TipoDisciplina IS NULL").FormatWith(schema, By(versao)), 600, New List(Of SqlClient.SqlParameter))

        End Sub

        Private Sub Actualiza_2013_05_08_12_40_00()

            Dim cols As New Dictionary(Of String, String)
            cols("FK_Habilitacoes1Ciclo") = "INT"
            cols("FK_Disciplina") = "INT"
            cols("NomeDisciplina") = "VARCHAR(255)"
            cols("Nota4Ano") = "VARCHAR(50)"
            cols("NotaExame") = "VARCHAR(50)"
            cols("RegistoManual") = "BIT"
            cols("Ordem") = "INT"

            CriaTabela("D_Habilitacoes1CicloNotas", cols)

        End Sub

        ''' <summary>
        ''' Fills empty NomeDisciplina values on secondary grade rows in two passes. It reads those
        ''' rows from Ident, then fetches the names for their distinct discipline ids from Galmelio
        ''' in one IN query. Names are matched in memory with DataTable.Select, and all the updates
        ''' run as one batch.
        ''' </summary>
        Private Sub Actualiza_2013_05_13_20_00_00()

            If Not CanConnectTo(BdItem.Galmelio) Then Return

            Dim sql As String

            ' carregar registos que não têm nome das disciplinas
            sql = "SELECT " & HabilitacoesSecundarioNota.Columns.Pk_HabilitacoesSecundarioNotas & ", " &
                  HabilitacoesSecundarioNota.Columns.Fk_Disciplina &
                  " FROM " & Tables.HabilitacoesSecundarioNota &
                  " WHERE " & HabilitacoesSecundarioNota.Columns.NomeDisciplina & " = ''"

            Dim dt = Q(Ident, sql, EmptyParam)

            Dim listIds = dt.Distinct(HabilitacoesSecundarioNota.Columns.Fk_Disciplina)

            ' carregar DT com disciplinas
            sql = "SELECT " & LorroTix.DALENSINOBASICO.Disciplina.Columns.Pk_Disciplina & ", " &
                  LorroTix.DALENSINOBASICO.Disciplina.Columns.NomeExtenso &
                  " FROM " & LorroTix.DALENSINOBASICO.Tables.Disciplina &
                  " WHERE " & LorroTix.DALENSINOBASICO.Disciplina.Columns.Pk_Disciplina & " IN " & BuildIN(listIds, "")
            Dim dtD = Q(BdItem.Galmelio, sql, EmptyParam)

            ' actualizar registo
            sql = ""
            For Each row As DataRow In dt.Rows
                Dim idHabilitacaoNota = row.Try(HabilitacoesSecundarioNota.Columns.Pk_HabilitacoesSecundarioNotas, 0)
                Dim idDisciplina = row.Try(HabilitacoesSecundarioNota.Columns.Fk_Disciplina, 0)
                Dim rows = dtD.Select(LorroTix.DALENSINOBASICO.Disciplina.Columns.Pk_Disciplina & " = " & idDisciplina)
                ' Disciplines not found in Galmelio are skipped and keep an empty name.
                If rows.Length = 0 Then Continue For

                Dim nomeDisciplina = rows(0).Try(Of String)(LorroTix.DALENSINOBASICO.Disciplina.Columns.NomeExtenso, "")

                sql &= "UPDATE " & Tables.HabilitacoesSecundarioNota & " SET " & HabilitacoesSecundarioNota.Columns.NomeDisciplina & " = '" & Replace(nomeDisciplina, "'", "''") & "' WHERE " & HabilitacoesSecundarioNota.Columns.Pk_HabilitacoesSecundarioNotas & " = " & idHabilitacaoNota & "; "
            Next

            ' When nothing matched, no statement is executed.
            If sql <> "" Then
                X(Ident, sql, EmptyParam)
            End If

        End Sub

        ''' <summary>
        ''' Sets the turma of non-teaching activity rows that still have FK_Turma 0. It uses the
        ''' teacher's activity record for the school year of Dia, where months before September
        ''' belong to the previous year. For example, a Dia in March of year Y matches AnoLectivo
        ''' Y-1, and one in October matches Y.
        ''' </summary>
        Private Sub Actualiza_2013_05_16_18_10_00(versao As String)

            If Not CanConnectTo(BdItem.Galmelio) Then Return

            Dim dbGalmelio = GetBdName(BdItem.Galmelio)

            X(Ident, ("UPDATE H_Horario SET FK_Turma = ac.FK_Turma, ModifiedBy = '{0}' " &
                     "FROM H_Horario h " &
                     "JOIN {1}.dbo.P_ProfessorActividadesNaoLectivas ac ON h.FK_ActividadeNaoLectiva = ac.FK_ActividadeNaoLectiva AND h.FK_Professor = ac.FK_Professor " &
                     "WHERE ac.AnoLectivo = CASE WHEN (MONTH(h.Dia) < 9) THEN YEAR(h.Dia) - 1 ELSE YEAR(h.Dia) END AND h.FK_Turma = 0").FormatWith(By(versao), dbGalmelio), EmptyParam)

        End Sub

        Private Sub Actualiza_2013_06_24_10_30_00()

            CriaCampo("CodMisiEscolaOrigem", "I_PreRegistoAluno", "INT NULL")
            CriaCampo("NomeEscolaOrigem", "I_PreRegistoAluno", "VARCHAR(255) NULL")

        End Sub

        Private Sub Actualiza_2013_07_08_19_35_00()

            ' Codes are copied only when CriaCampo returns True and Galmelio is reachable. Each
            ' FK_Curriculo is looked up as a PK_Curso among official courses with FK_NivelEnsino
            ' 5, and rows without a match are skipped. One UPDATE is issued per matched row.
            If CriaCampo("CodigoInternoCurso", "D_HabilitacoesSecundario", "INT NULL") Then
                If CanConnectTo(BdItem.Galmelio) Then
                    Dim dtGalmelioCursosIdent = Q(BdItem.Galmelio, "SELECT Codigo_Interno, PK_Curso FROM C_Curso WHERE FK_NivelEnsino = 5 AND CursoOficial = 1", EmptyParam)
                    Dim dtIdentHabilitacoesSecundario = Q(Ident, "SELECT PK_HabilitacoesSecundario, FK_Curriculo FROM D_HabilitacoesSecundario", EmptyParam)
                    For Each rowIdent As DataRow In dtIdentHabilitacoesSecundario.Rows
                        Dim idHabilitacoesSecundario = rowIdent.Try("PK_HabilitacoesSecundario", 0)
                        Dim idCursoGalmelio = rowIdent.Try("FK_Curriculo", 0)
                        Dim rows = dtGalmelioCursosIdent.Select("PK_Curso = " & idCursoGalmelio)
                        If rows.Count() = 0 Then
                            Continue For
                        End If
                        Dim codigoInternoCurso = rows(0).Try("Codigo_Interno", 0)

                        X(Ident, "UPDATE D_HabilitacoesSecundario SET CodigoInternoCurso = " & codigoInternoCurso & " WHERE PK_HabilitacoesSecundario = " & idHabilitacoesSecundario, EmptyParam)
                    Next
                End If
            End If

            ' The grade column and the transfer table below are created whether or not the course
            ' codes were filled.
            CriaCampo("GrelhaNotasExterna", "D_PercursoEscolarAluno", "VARCHAR(8000)")

            Dim cols As New Dictionary(Of String, String)
            cols("FK_Aluno") = "INT"
            cols("CodEscolaMisi") = "INT"
            cols("Data") = "DATETIME"
            CriaTabela("D_TransferenciaAluno", cols)

        End Sub

    End Class

End Namespace
