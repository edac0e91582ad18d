' Schema and data migration steps for the basic-education database, each a private method of the
' update service handling one change. Most steps add tables or columns through the shared helpers
' CriaTabela and CriaCampo, often stopping when a helper returns False, then fill the new columns
' with UPDATE statements sent through SQL.X, reading source rows with SQL.Q. Lesson start and end
' hours are copied from slot tables onto records: from D_TempoLectivoTurma on the Basico
' connection, or from D_AnoLectivoTempoLectivo on the Ident connection. Each UPDATE shown stamps
' ModifiedBy with a user string built from the version argument and ModifiedOn with the server
' time. The support-record hours skipped by the first step are filled by a later step.
Imports System.Web
Imports System.Web.Configuration
Imports System.Data.SqlClient
Imports Newtonsoft.Json

Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.SubSonicHelper.ConnString
Imports LorroTix.Io
Imports LorroTix.UtilsValidacao
Imports LorroTix.DALENSINOBASICO

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService


#Region "Actualizações"

    ''' <summary>
    ''' Adds per-class settings and hour columns (support records included), then copies lesson
    ''' start and end hours onto summaries, absences and classes. If the settings table cannot be
    ''' created, nothing else in this step runs.
    ''' </summary>
    Private Sub Actualiza_2012_09_27_22_00_00(versao As String)
        ' Maps each new column name to its SQL type; CriaTabela builds the table from these pairs.
        Dim configuracaoTurmaAluno As New Dictionary(Of String, String)
        configuracaoTurmaAluno("DTEditaIdentAluno") = "BIT"
        configuracaoTurmaAluno("FK_Turma") = "INT"
        ' CriaTabela reports success as a Boolean; on False the whole step is abandoned before any
        ' hour column is created.
        If Not CriaTabela("C_ConfiguracaoAlunoTurma", configuracaoTurmaAluno) Then Return

        ' Written into ModifiedBy on every row this step touches, so the rows changed by this
        ' version can be found later.
        Dim versaoUser = "GALMELIO+AZ " & versao

        ' Each entry has seven slots: 0 target table, 1 its key column, 2 the block table holding
        ' extra slots, 3 the block table's column pointing back to the target, 4 an override for
        ' the slot column (empty means FK_TempoLectivoTurma), 5 and 6 the start and end hour
        ' columns (empty means HoraInicio and HoraTermo).
        Dim blocos As New List(Of String())
        blocos.Add({"P_ProfessorSumario", "PK_ProfessorSumario", "P_ProfessorSumarioBlocos", "FK_ProfessorSumario", "", "", ""})
        blocos.Add({"P_SumariosNaoIntegrados", "PK_SumarioNaoIntegrado", "P_SumariosNaoIntegradosBlocos", "FK_SumariosNaoIntegrados", "", "", ""})

        For Each tabela As String In From x As String() In blocos Select x(0)
            SQL.X(SubsonicProviderHelpers.Basico, "UPDATE " & tabela & " SET FK_TempoLectivoTurma = (SELECT PK_TempoLectivoTurma FROM D_TempoLectivoTurma TLS WHERE TL.Tempo = TLS.Tempo AND TLS.FK_Turma = S.FK_Turma), ModifiedBy = '" & versaoUser & "', ModifiedOn = GETDATE() FROM " & tabela & " S JOIN M_Turma T ON S.FK_Turma = T.PK_Turma JOIN D_TempoLectivoTurma TL ON S.FK_TempoLectivoTurma = TL.PK_TempoLectivoTurma WHERE T.AnoLectivo = 2012 AND S.SumarioAulasConjuntas <> ''", SQL.EmptyParam)
        Next

        ' Support records use FK_TempoLectivo, absences use all defaults, and classes name their
        ' own slot and hour columns.
        blocos.Add({"A_SumarioApoioIndividual", "", "", "", "FK_TempoLectivo", "", ""})
        blocos.Add({"A_SumarioFaltaApoioIndividual", "", "", "", "FK_TempoLectivo", "", ""})
        blocos.Add({"M_MatriculaFalta", "", "", "", "", "", ""})
        blocos.Add({"M_Turma", "", "", "", "FK_TempoLectivoTurmaDTTempoAtende", "HoraInicioDTAtende", "HoraTermoDTAtende"})

        For Each bloco As String() In blocos
            If bloco(5) = "" Then bloco(5) = "HoraInicio"
            If bloco(6) = "" Then bloco(6) = "HoraTermo"

            ' Both hour columns are stored as text, matching the strings copied from the slot
            ' tables.
            CriaCampo(bloco(5), bloco(0), "VARCHAR(50)")
            CriaCampo(bloco(6), bloco(0), "VARCHAR(50)")
        Next

        For Each bloco As String() In blocos
            Dim tabela = bloco(0)
            Dim BlocoTabela = bloco(2)
            Dim CampoPkBloco = bloco(1)
            Dim CampoTempo = bloco(3)
            ' Only the support tables set slot 4 to FK_TempoLectivo; M_Turma sets its own column,
            ' and every other table falls back to FK_TempoLectivoTurma.
            Dim CampoTempoLetivoTurma = If(bloco(4) = "", "FK_TempoLectivoTurma", bloco(4))
            Dim CampoInicio = bloco(5)
            Dim CampoTermo = bloco(6)

            ' Support records point to the year slot table (D_AnoLectivoTempoLectivo), not to
            ' D_TempoLectivoTurma; Actualiza_2012_10_16_15_10_00 fills their hours from that table.
            If CampoTempoLetivoTurma = "FK_TempoLectivo" Then Continue For

            ' Inner join, so rows whose slot reference matches no D_TempoLectivoTurma row keep
            ' NULL hours. For M_Turma the join uses FK_TempoLectivoTurmaDTTempoAtende and fills
            ' the DTAtende columns.
            SQL.X(SubsonicProviderHelpers.Basico, "UPDATE " & tabela & " SET " & CampoInicio & " = T.HoraInicio, " & CampoTermo & " = T.HoraTermo, ModifiedBy = '" & versaoUser & "', ModifiedOn = GETDATE() FROM " & tabela & " JOIN D_TempoLectivoTurma T ON " & CampoTempoLetivoTurma & " = PK_TempoLectivoTurma", 60, New List(Of SqlParameter))

            ' Only the two summary tables have a block table, so absences and classes stop after
            ' the single-slot copy.
            If BlocoTabela = "" Then Continue For


            ' One row per summary that has blocks: the start is the minimum start of the summary's
            ' own slot (TI), and the end is the maximum end over its block slots (TF). For
            ' example, a summary at 09:00–09:50 with blocks ending 10:50 and 11:50 gets 09:00 and
            ' 11:50.
            Using dtTurmas As DataTable = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT " & CampoTempo & " PK, MIN(TI." & CampoInicio & ") Inicio, MAX(TF." & CampoTermo & ") Termo FROM " & tabela & " P JOIN " & BlocoTabela & " B ON " & CampoPkBloco & " = B." & CampoTempo & " JOIN D_TempoLectivoTurma TI ON P." & CampoTempoLetivoTurma & " = TI.PK_TempoLectivoTurma JOIN D_TempoLectivoTurma TF ON B." & CampoTempoLetivoTurma & " = TF.PK_TempoLectivoTurma GROUP BY " & CampoTempo, SQL.EmptyParam)

                Dim sqlUpdates As String = ""
                For Each dr As DataRow In dtTurmas.Rows

                    sqlUpdates &= "UPDATE " & tabela & " SET " &
                    "HoraInicio = '" & dr("Inicio") & "'," &
                    "HoraTermo = '" & dr("Termo") & "', " &
                    "ModifiedBy = '" & versaoUser & "', " &
                    "ModifiedOn = GETDATE() " &
                    "WHERE " & CampoPkBloco & " = " & dr("PK") & ";"
                Next
                ' When no summary has blocks, the batch is empty and the call is skipped; leaving
                ' through Continue For still disposes the table.
                If sqlUpdates = "" Then Continue For
                ' Sends the whole batch in a single call, with the same 60 used for the earlier
                ' hour copy.
                SQL.X(SubsonicProviderHelpers.Basico, sqlUpdates, 60, New List(Of SqlParameter))
            End Using

        Next

    End Sub

    ''' <summary>
    ''' Adds a support type row with creation and modification stamps, then registers a new program
    ''' user type.
    ''' </summary>
    Private Sub Actualiza_2012_10_02_12_00_00(versao As String)
        Dim userName As String = "GALMELIO+AZ " & versao
        Dim sqlString As String = " INSERT INTO A_TipoApoio(Descricao ,CreatedOn ,CreatedBy ,ModifiedOn ,ModifiedBy)VALUES('Nucleo de Ed. Especial' , GETDATE(), '" & userName & "' , GETDATE(), '" & userName & "')"
        ExecuteSQL(SubsonicProviderHelpers.Basico, sqlString, 0)
        CriaNovoTipoUtilizadorPrograma("Auxiliar-Portaria")

    End Sub

    ''' <summary>
    ''' The disciplines must exist before the matrices below reference codes 405–407.
    ''' </summary>
    Private Sub Actualiza_2012_10_02_22_35_00()
        CriaNovasDisciplinas(405, "Modelação, Corte e Confecção", "M.C.C.", "MCC", 1)
        CriaNovasDisciplinas(406, "Modelação, Corte e Confecção de Calças, Saias e Vestidos", "M.C.C.C.S.V.", "MCCCSV", 1)
        CriaNovasDisciplinas(407, "Modelação, Corte e Confecção de Casacos", "M.C.C.C.", "MCCC", 1)


        ' Creates four CEF curricula for the same course, with keys 309 to 312. Each matrix is
        ' built only when CriaCurriculosCEF returns True.
        If (CriaCurriculosCEF("Costura", "Costureiro/a Modista", 17, 309, 14, 542301, 1, 0)) Then
            ' A fresh empty list is shared by every matrix call in this block.
            Dim cargasHorarias As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(309, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, cargasHorarias)

            CriaMatrizEDistribuicaoCurricular(309, 65, 0, "Cientifica", "Ciências Aplicadas", 190, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 66, 0, "Cientifica", "Ciências Aplicadas", 98, cargasHorarias)

            ' In all four curricula the technological component totals 250 + 300 + 290 = 840
            ' hours.
            CriaMatrizEDistribuicaoCurricular(309, 405, 0, "Tecnológica", "Tecnologias Específicas", 250, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 406, 0, "Tecnológica", "Tecnologias Específicas", 300, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(309, 407, 0, "Tecnológica", "Tecnologias Específicas", 290, cargasHorarias)


        End If

        If (CriaCurriculosCEF("Costura", "Costureiro/a Modista", 17, 310, 15, 542301, 1, 0)) Then
            Dim cargasHorarias As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(310, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, cargasHorarias)

            CriaMatrizEDistribuicaoCurricular(310, 65, 0, "Cientifica", "Ciências Aplicadas", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 66, 0, "Cientifica", "Ciências Aplicadas", 45, cargasHorarias)

            CriaMatrizEDistribuicaoCurricular(310, 405, 0, "Tecnológica", "Tecnologias Específicas", 250, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 406, 0, "Tecnológica", "Tecnologias Específicas", 300, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(310, 407, 0, "Tecnológica", "Tecnologias Específicas", 290, cargasHorarias)


        End If

        If (CriaCurriculosCEF("Costura", "Costureiro/a Modista", 17, 311, 16, 542301, 1, 0)) Then
            Dim cargasHorarias As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(311, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, cargasHorarias)

            CriaMatrizEDistribuicaoCurricular(311, 65, 0, "Cientifica", "Ciências Aplicadas", 210, cargasHorarias)
            ' Curricula 311 and 312 use discipline 69 in the scientific component where 309 and
            ' 310 use 66.
            CriaMatrizEDistribuicaoCurricular(311, 69, 0, "Cientifica", "Ciências Aplicadas", 123, cargasHorarias)

            CriaMatrizEDistribuicaoCurricular(311, 405, 0, "Tecnológica", "Tecnologias Específicas", 250, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 406, 0, "Tecnológica", "Tecnologias Específicas", 300, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(311, 407, 0, "Tecnológica", "Tecnologias Específicas", 290, cargasHorarias)
        End If


        If (CriaCurriculosCEF("Costura", "Costureiro/a Modista", 17, 312, 17, 542301, 1, 0)) Then
            Dim cargasHorarias As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(312, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargasHorarias)

            CriaMatrizEDistribuicaoCurricular(312, 65, 0, "Cientifica", "Ciências Aplicadas", 45, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 69, 0, "Cientifica", "Ciências Aplicadas", 21, cargasHorarias)

            CriaMatrizEDistribuicaoCurricular(312, 405, 0, "Tecnológica", "Tecnologias Específicas", 250, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 406, 0, "Tecnológica", "Tecnologias Específicas", 300, cargasHorarias)
            CriaMatrizEDistribuicaoCurricular(312, 407, 0, "Tecnológica", "Tecnologias Específicas", 290, cargasHorarias)
        End If
    End Sub

    ''' <summary>
    ''' Adds hour columns to non-teaching activity summaries and fills them from the year slot
    ''' table, matching on the slot number.
    ''' </summary>
    Private Sub Actualiza_2012_10_12_09_55_00(versao As String)
        CriaCampo("HoraInicio", "P_SumariosActividadesNaoLectivas", "VARCHAR(50)")
        CriaCampo("HoraTermo", "P_SumariosActividadesNaoLectivas", "VARCHAR(50)")

        Dim versaoUser = "GALMELIO+AZ " & versao

        ' Reads from the Ident connection and writes to Basico; the two cannot be joined in one
        ' statement, so each slot is applied with its own UPDATE.
        Using dtTempos As DataTable = SQL.Q(SubsonicProviderHelpers.Ident, "SELECT Tempo, HoraInicio, HoraTermo FROM D_AnoLectivoTempoLectivo WHERE Fk_EscolaAgrupamentoNivelEnsino = 0 AND Fk_AnoLectivo = 1", SQL.EmptyParam)
            For Each dr As DataRow In dtTempos.Rows
                Dim tempo As Integer = DataRows.Try(dr, "Tempo", 0)
                Dim horaInicio As String = DataRows.Try(dr, "HoraInicio", "")
                Dim horaTermo As String = DataRows.Try(dr, "HoraTermo", "")
                ' Parameterized. Every activity summary whose TempoLectivo equals the slot's Tempo
                ' is updated; if two source rows share a Tempo, the later one in the result wins.
                SQL.X(SubsonicProviderHelpers.Basico, "UPDATE P_SumariosActividadesNaoLectivas SET HoraInicio = @HoraInicio, HoraTermo = @HoraTermo, ModifiedBy = @ModifiedBy, ModifiedOn = GETDATE() WHERE TempoLectivo = @TempoLectivo", 60,
                      New List(Of SqlParameter) From {New SqlParameter("@HoraInicio", horaInicio), New SqlParameter("@HoraTermo", horaTermo), New SqlParameter("@ModifiedBy", versaoUser), New SqlParameter("@TempoLectivo", tempo)})
            Next
        End Using

    End Sub

    ''' <summary>
    ''' Fills the support-record hours that the first step skipped, using the year slot table on the
    ''' Ident connection.
    ''' </summary>
    Private Sub Actualiza_2012_10_16_15_10_00(versao As String)

        Dim versaoUser = "GALMELIO+AZ " & versao

        Dim tabelas = {"A_SumarioApoioIndividual", "A_SumarioFaltaApoioIndividual"}
        For Each tabela In tabelas

            Dim tempos As New List(Of Integer)

            ' Collects only slots referenced by rows still missing a start or an end hour.
            Using dtTempos As DataTable = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT DISTINCT FK_TempoLectivo FROM " & tabela & " WHERE HoraInicio IS NULL OR HoraTermo IS NULL", SQL.EmptyParam)

                tempos = DataTables.Distinct(dtTempos, "FK_TempoLectivo")

            End Using

            ' Looks up those slot keys with an IN list built from the collected values.
            Using dtTempos As DataTable = SQL.Q(SubsonicProviderHelpers.Ident, "SELECT PK_AnoLectivoTempoLectivo, HoraInicio, HoraTermo FROM D_AnoLectivoTempoLectivo WHERE PK_AnoLectivoTempoLectivo IN " & BuildIN(tempos, ""), SQL.EmptyParam)
                For Each dr As DataRow In dtTempos.Rows
                    Dim tempo As Integer = DataRows.Try(dr, "PK_AnoLectivoTempoLectivo", 0)
                    Dim horaInicio As String = DataRows.Try(dr, "HoraInicio", "")
                    Dim horaTermo As String = DataRows.Try(dr, "HoraTermo", "")
                    ' The filter is by slot only, so rows of that slot that already had hours are
                    ' rewritten with the same source values.
                    SQL.X(SubsonicProviderHelpers.Basico, "UPDATE " & tabela & " SET HoraInicio = @HoraInicio, HoraTermo = @HoraTermo, ModifiedBy = @ModifiedBy, ModifiedOn = GETDATE() WHERE FK_TempoLectivo = @TempoLectivo", 60,
                          New List(Of SqlParameter) From {New SqlParameter("@HoraInicio", horaInicio), New SqlParameter("@HoraTermo", horaTermo), New SqlParameter("@ModifiedBy", versaoUser), New SqlParameter("@TempoLectivo", tempo)})
                Next
            End Using

        Next
    End Sub

    ''' <summary>
    ''' Adds audit columns to the class slot table, stopping at the first column that cannot be
    ''' created, then stamps every slot row.
    ''' </summary>
    Private Sub Actualiza_2012_10_18_09_33_00(versao As String)

        Dim versaoUser = "GALMELIO+AZ " & versao

        If Not CriaCampo("CreatedOn", "D_TempoLectivoTurma", "DATETIME") Then Return
        If Not CriaCampo("CreatedBy", "D_TempoLectivoTurma", "VARCHAR(50)") Then Return
        If Not CriaCampo("ModifiedOn", "D_TempoLectivoTurma", "DATETIME") Then Return
        If Not CriaCampo("ModifiedBy", "D_TempoLectivoTurma", "VARCHAR(50)") Then Return
        If Not CriaCampo("ExecutedBy", "D_TempoLectivoTurma", "VARCHAR(200)") Then Return

        ' ModifiedOn, ModifiedBy and ExecutedBy are set on every row with no WHERE clause.
        ' CreatedOn and CreatedBy stay NULL.
        SQL.X(SubsonicProviderHelpers.Basico, "UPDATE D_TempoLectivoTurma SET ModifiedOn = GETDATE(), ModifiedBy = '" & versaoUser & "', ExecutedBy = 'DALENSINOBASICO.ActualizacaoService.Actualiza_2012_10_18_09_33_00(String)'", SQL.EmptyParam)
    End Sub


    ''' <summary>
    ''' Creates the per-class SMS settings table; the CriaTabela result is not checked because
    ''' nothing else follows.
    ''' </summary>
    Private Sub Actualiza_2012_10_20_15_10_00(versao As String)
        Dim configuracaoSMSTurma As New Dictionary(Of String, String)
        configuracaoSMSTurma("FK_Turma") = " INT NULL "
        configuracaoSMSTurma("TurmaUsaSMS") = " BIT NULL"
        CriaTabela("C_ConfiguracaoSMSTurma", configuracaoSMSTurma)
    End Sub

    ''' <summary>
    ''' Registers three more disciplines, with codes 408–410.
    ''' </summary>
    Private Sub Actualiza_2012_10_22_18_33_00(versao As String)
        CriaNovasDisciplinas(408, "Composição", "Comp.", "Comp.", 1)
        CriaNovasDisciplinas(409, "Técnicas Teatrais", "T.T.", "TT", 1)
        CriaNovasDisciplinas(410, "Baixo Contínuo", "B.C.", "BC", 1)
    End Sub

    ''' <summary>
    ''' Adds a per-class flag that restricts summaries to the timetable, then seeds it from the
    ''' global setting.
    ''' </summary>
    Private Sub Actualiza_2012_10_24_13_05_00(versao As String)
        ' Without the new column the UPDATE below would fail, so the step stops there.
        If Not CriaCampo("SumarioRestritoAoHorario", "C_ConfiguracaoSumarioTurma", "BIT") Then Return
        Dim versaoUser = "GALMELIO+AZ " & versao
        ' Used as a scalar subquery. A NULL setting becomes 0, and an empty D_Configuracao makes
        ' the subquery NULL.
        Dim calculoRestringeSumairo As String = "SELECT TOP 1 ISNULL(RestringeDatasSumario, 0) FROM D_Configuracao"

        Dim sqlUpdate As String = "UPDATE C_ConfiguracaoSumarioTurma SET SumarioRestritoAoHorario = ({0}), ModifiedBy = '{1}', ModifiedOn = GETDATE()"

        SQL.X(SubsonicProviderHelpers.Basico, String.Format(sqlUpdate, calculoRestringeSumairo, versaoUser), SQL.EmptyParam)
        ' Removes absences within a fixed date window whose slot reference is 0.
        SQL.X(SubsonicProviderHelpers.Basico, "DELETE M_MatriculaFalta WHERE DataFalta BETWEEN '20121009' AND '20121024' AND FK_TempoLectivoTurma = 0", SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' Adds a user type, re-seeds the summary restriction flag, and creates the study-room tables.
    ''' </summary>
    Private Sub Actualiza_2012_10_25_15_30_00(versao As String)

        CriaNovoTipoUtilizadorPrograma("Coordenador DT")

        ' Only the first configuration row is used. With no rows, restricao stays 0, so every
        ' class gets 0 rather than NULL.
        Using dtBase As DataTable = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT ISNULL(RestringeDatasSumario, 0) Restringe FROM D_Configuracao", SQL.EmptyParam)
            Dim restricao As Integer = 0
            ' The value is converted to Boolean: 0 gives 0 and any non-zero value gives 1. For
            ' example, a stored 1 yields SumarioRestritoAoHorario = 1.
            If dtBase.Rows.Count > 0 Then restricao = If(dtBase.Rows(0)("Restringe"), 1, 0)
            Dim sqlUpdate As String = "UPDATE C_ConfiguracaoSumarioTurma SET SumarioRestritoAoHorario = {0}, ModifiedBy = '{1}', ModifiedOn = GETDATE()"
            SQL.X(SubsonicProviderHelpers.Basico, String.Format(sqlUpdate, restricao, "GALMELIO+AZ " & versao), SQL.EmptyParam)
        End Using

        ' A study room, with a name and a school year.
        Dim salaDeEstudo As New Dictionary(Of String, String)
        salaDeEstudo("Nome") = " VARCHAR(1000) NULL "
        salaDeEstudo("AnoLetivo") = " INT NULL"
        CriaTabela("A_SalaDeEstudo", salaDeEstudo)


        ' Links a student and class to a study room over a date range, with an optional period of
        ' compulsory attendance.
        Dim alunoEmSalaDeEstudo As New Dictionary(Of String, String)
        alunoEmSalaDeEstudo("FK_Aluno") = " INT NULL"
        alunoEmSalaDeEstudo("FK_Turma") = " INT NULL"
        alunoEmSalaDeEstudo("FK_SalaDeEstudo") = " INT NULL"
        alunoEmSalaDeEstudo("DataInicio") = " DateTime NULL"
        alunoEmSalaDeEstudo("DataTermo") = " DateTime NULL"
        alunoEmSalaDeEstudo("FrequenciaObrigatoria") = " BIT NULL"
        alunoEmSalaDeEstudo("DataInicioFrequenciaObrigatoria") = " DateTime NULL"
        alunoEmSalaDeEstudo("DataTermoFrequenciaObrigatoria") = " DateTime NULL"

        CriaTabela("A_AlunosSalaDeEstudo", alunoEmSalaDeEstudo)


        ' Links disciplines to a study room.
        Dim disciplinasEmSalaDeEstudo As New Dictionary(Of String, String)
        disciplinasEmSalaDeEstudo("FK_Disciplina") = " INT NULL "
        disciplinasEmSalaDeEstudo("FK_SalaDeEstudo") = " INT NULL "
        CriaTabela("A_DisciplinasSalaDeEstudo", disciplinasEmSalaDeEstudo)


        Dim professorDisciplinasEmSalaDeEstudo As New Dictionary(Of String, String)
        professorDisciplinasEmSalaDeEstudo("FK_DisciplinasSalaDeEstudo") = " INT NULL "
        professorDisciplinasEmSalaDeEstudo("FK_Professor") = " INT NULL "
        CriaTabela("A_ProfessorDisciplinasSalaDeEstudo", professorDisciplinasEmSalaDeEstudo)
    End Sub

#End Region

End Class
End Namespace
