Imports InovarMais.Avaliacoes
Imports InovarMais.Core
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.StringExt
Imports InovarMais.Core.Extensions.WcfSerialization
Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region " Actualizações menores ou suplementares "

    ''' <summary>
    ''' Schema and reference-data update steps for the database reached through
    ''' SubsonicProviderHelpers.Basico. Each step is a private method that adds columns or tables,
    ''' inserts disciplines and curricula, or rewrites rows through SQL.X and SQL.Q. Steps that take
    ''' versao stamp ModifiedBy or CreatedBy with "INOVAR+AZ " followed by versao, so rows they
    ''' touch can be traced to that version. Order within a step matters: a column is created before
    ''' any statement reads or writes it, the new disciplines are created before the curriculum
    ''' matrices or course builders that follow them, and SetLog records a table snapshot before
    ''' columns are dropped or summaries are regrouped. The curriculum blocks pair a
    ''' CriaCurriculosCEF call, whose True result gates the matrix rows, with a fresh Ordens list
    ''' per curriculum.
    ''' </summary>
    Private Sub Actualiza_2013_03_25_15_50_00(versao As String)

        ' Período transitório entre os currículos antigos e os novos currículos
        InsereAvaliacaoNivelEnsino(27, TiposEnsinoBasicoManualAlunos.PERIODOTRANSITORIOCURRICULO, versao)

        ' Cria Cursos e Matrizes--------------------------------------------
        If CriaCurriculosCEF("Instalação e Operação de Sistemas Informáticos", "Operador/a de Informática", 9, 317, 27, 481304, EstruturasCurriculares.PlanosCEF, 0) Then
            ' Matrix rows are added only when CriaCurriculosCEF returns True. Each curriculum gets
            ' its own Ordens list, passed to every call for it, so what the calls collect never
            ' mixes between curricula.
            Dim Ordens As New List(Of Double)
            ' Curriculum 317 gets fifteen rows. The first argument repeats the curriculum id
            ' passed to CriaCurriculosCEF, the second is a discipline id, and the fourth and fifth
            ' place the row in a component and an area. The calls run in the order written, which
            ' is also the order in which each one sees the shared Ordens list.
            CriaMatrizEDistribuicaoCurricular(317, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, Ordens)
            ' Discipline ids 13 to 16 are the only rows here with 21 as the third argument.
            ' Curricula 318 and 319 repeat the same four ids with 21, and curriculum 320 has none
            ' of them.
            CriaMatrizEDistribuicaoCurricular(317, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 65, 0, "Cientifica", "Ciências Aplicadas", 45, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 32, 0, "Cientifica", "Ciências Aplicadas", 45, Ordens)
            ' The technical rows of 317 use discipline ids 100 to 103, so unlike curricula 318 to
            ' 320 they do not depend on the CriaNovasDisciplinas calls that follow this block.
            CriaMatrizEDistribuicaoCurricular(317, 100, 0, "Tecnológica", "Tecnologias Específicas", 200, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 101, 0, "Tecnológica", "Tecnologias Específicas", 200, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 102, 0, "Tecnológica", "Tecnologias Específicas", 140, Ordens)
            CriaMatrizEDistribuicaoCurricular(317, 103, 0, "Tecnológica", "Tecnologias Específicas", 300, Ordens)
        End If
        ' These must stay above the blocks for curricula 318 to 320, whose matrices refer to ids
        ' 415 to 418; curriculum 317 uses 100 to 103 instead.
        CriaNovasDisciplinas(415, "Instalação de Computadores, Periféricos e Redes Locais", "I.C.P.R.L.", "ICPRL", 1)
        CriaNovasDisciplinas(416, "Aplicações Informáticas", "A.I.", "AI", 1)
        CriaNovasDisciplinas(417, "Programação e Bases de Dados", "P.B.D.", "PBD", 1)
        CriaNovasDisciplinas(418, "Gestão de Redes Intranet e Internet", "G.R.I.I.", "GRII", 1)
        ' Curricula 318, 319 and 320 share the course name, the title, 9 and 481303. They differ
        ' only in the curriculum id and the fifth argument (25, 23 and 24), while 317 used 27 and
        ' 481304. Each CriaCurriculosCEF result is checked on its own, so a False for one
        ' curriculum does not stop the next block.
        If CriaCurriculosCEF("Instalação e Manutenção de Sistemas Informáticos", "Técnico/a de Informática", 9, 318, 25, 481303, EstruturasCurriculares.PlanosCEF, 0) Then
            ' The list is declared inside the If, so each block's list starts empty and goes out
            ' of scope with the block.
            Dim Ordens As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(318, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 340, 0, "Sociocultural", "Cidadania e Sociedade", 45, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 71, 0, "Sociocultural", "Cidadania e Sociedade", 45, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, Ordens)
            ' The scientific rows here use 65, 190 and 191, where 317 used 65 and 32. The
            ' technical rows switch to the new ids 415 to 418.
            CriaMatrizEDistribuicaoCurricular(318, 65, 0, "Cientifica", "Ciências Aplicadas", 90, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 190, 0, "Cientifica", "Ciências Aplicadas", 45, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 191, 0, "Cientifica", "Ciências Aplicadas", 45, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 415, 0, "Tecnológica", "Tecnologias Específicas", 200, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 416, 0, "Tecnológica", "Tecnologias Específicas", 200, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 417, 0, "Tecnológica", "Tecnologias Específicas", 350, Ordens)
            CriaMatrizEDistribuicaoCurricular(318, 418, 0, "Tecnológica", "Tecnologias Específicas", 250, Ordens)
        End If
        ' Curriculum 319 lists the same sixteen discipline ids in the same order as 318. Its
        ' sociocultural numbers match 317 (192, 96, 96, 96, 96, 21, 21, 30, 90), its scientific
        ' ones are 192, 96 and 96, and only its four technical rows equal 318's.
        If CriaCurriculosCEF("Instalação e Manutenção de Sistemas Informáticos", "Técnico/a de Informática", 9, 319, 23, 481303, EstruturasCurriculares.PlanosCEF, 0) Then
            Dim Ordens As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(319, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 65, 0, "Cientifica", "Ciências Aplicadas", 192, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 190, 0, "Cientifica", "Ciências Aplicadas", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 191, 0, "Cientifica", "Ciências Aplicadas", 96, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 415, 0, "Tecnológica", "Tecnologias Específicas", 200, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 416, 0, "Tecnológica", "Tecnologias Específicas", 200, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 417, 0, "Tecnológica", "Tecnologias Específicas", 350, Ordens)
            CriaMatrizEDistribuicaoCurricular(319, 418, 0, "Tecnológica", "Tecnologias Específicas", 250, Ordens)
        End If
        ' Curriculum 320 is the shortest block, with ten rows. It leaves out ids 13 to 16 and 71,
        ' and like 317 it uses 32 rather than 190 and 191 in the scientific area.
        If CriaCurriculosCEF("Instalação e Manutenção de Sistemas Informáticos", "Técnico/a de Informática", 9, 320, 24, 481303, EstruturasCurriculares.PlanosCEF, 0) Then
            Dim Ordens As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(320, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, Ordens)
            CriaMatrizEDistribuicaoCurricular(320, 340, 0, "Sociocultural", "Cidadania e Sociedade", 30, Ordens)
            CriaMatrizEDistribuicaoCurricular(320, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, Ordens)
            CriaMatrizEDistribuicaoCurricular(320, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, Ordens)
            CriaMatrizEDistribuicaoCurricular(320, 65, 0, "Cientifica", "Ciências Aplicadas", 90, Ordens)
            CriaMatrizEDistribuicaoCurricular(320, 32, 0, "Cientifica", "Ciências Aplicadas", 90, Ordens)
            ' These four technical rows carry 200, 200, 350 and 250, the same values as in 318 and
            ' 319.
            CriaMatrizEDistribuicaoCurricular(320, 415, 0, "Tecnológica", "Tecnologias Específicas", 200, Ordens)
            CriaMatrizEDistribuicaoCurricular(320, 416, 0, "Tecnológica", "Tecnologias Específicas", 200, Ordens)
            CriaMatrizEDistribuicaoCurricular(320, 417, 0, "Tecnológica", "Tecnologias Específicas", 350, Ordens)
            CriaMatrizEDistribuicaoCurricular(320, 418, 0, "Tecnológica", "Tecnologias Específicas", 250, Ordens)
        End If

    End Sub

    ''' <summary>
    ''' Adds a level column to the meeting-agenda table and copies lesson start and end times from
    ''' D_TempoLectivoTurma into three tables that reference it. Here versao is used only to build
    ''' the ModifiedBy stamp.
    ''' </summary>
    Private Sub Actualiza_2013_03_26_20_35_00(versao As String)

        ' Stamped as ModifiedBy on every row this step updates, so the changes can be traced to
        ' versao.
        Dim utilizador = "INOVAR+AZ " + versao

        ' Only the column is added here; nothing in this step fills it.
        CriaCampo("FK_NivelEnsino", "P_CalendarioReunioesOrdemTrabalho", "INT")

        ' Criar campos hora inicio e hora fim para sumários e faltas nas tabelas sem essa informação
        CriaCampo("HoraInicio", "M_MatriculaNotasApagadas", "VARCHAR(50)")
        CriaCampo("HoraTermo", "M_MatriculaNotasApagadas", "VARCHAR(50)")
        CriaCampo("HoraInicio", "M_MatriculaFaltasApagadas", "VARCHAR(50)")
        CriaCampo("HoraTermo", "M_MatriculaFaltasApagadas", "VARCHAR(50)")
        ' Each table named in this array is joined on FK_TempoLectivoTurma and gets ModifiedBy and
        ' ModifiedOn set, so it must have those three columns. Any name added to the array needs
        ' them too.
        Dim tabelas = {"M_MatriculaComportamentoAluno", "P_ProfessorAgenda", "P_SumarioApagado"}
        ' Each column pair is created before the UPDATE that reads it. The two tables above only
        ' get the columns and are not filled.
        For Each tabela In tabelas
            ' The CriaCampo results are ignored, so the UPDATE runs whether or not the columns
            ' were just created.
            CriaCampo("HoraInicio", tabela, "VARCHAR(50)")
            ' Example: for P_SumarioApagado the text becomes UPDATE P_SumarioApagado SET
            ' HoraInicio = TL.HoraInicio, HoraTermo = TL.HoraTermo, ... FROM D_TempoLectivoTurma
            ' TL JOIN P_SumarioApagado ON PK_TempoLectivoTurma = FK_TempoLectivoTurma. The join
            ' columns are unqualified, so each name must exist in only one of the two tables or
            ' SQL Server rejects the statement as ambiguous.
            CriaCampo("HoraTermo", tabela, "VARCHAR(50)")
            ' The inner join leaves rows whose FK_TempoLectivoTurma matches no lesson slot with
            ' NULL times. Every matched row is overwritten on each run, not just the NULL ones.
            SQL.X(SubsonicProviderHelpers.Basico, _
                  "UPDATE " + tabela + _
                  " SET HoraInicio = TL.HoraInicio, HoraTermo = TL.HoraTermo, " & _
                        "ModifiedBy = '" + utilizador + "', ModifiedOn = GETDATE()" & _
                  " FROM D_TempoLectivoTurma TL" & _
                        " JOIN " + tabela + " ON PK_TempoLectivoTurma = FK_TempoLectivoTurma", _
                  SQL.EmptyParam)
        Next

    End Sub

    ''' <summary>
    ''' Adds the Recorrente flag to M_TurmaAgrupadaParaMISI. Unlike the steps around it, this one
    ''' takes no versao and sets no ModifiedBy or ModifiedOn on the rows it fills. The UPDATE goes
    ''' through SQL.Q, and its return value is not kept.
    ''' </summary>
    Private Sub Actualiza_2013_04_05_17_20_00()

        ' The backfill runs only when CriaCampo returns True; on False the step ends with nothing
        ' else done.
        If CriaCampo("Recorrente", "M_TurmaAgrupadaParaMISI", "BIT") = False Then
            Return
        End If

        ' Existing rows get an explicit 0 instead of NULL.
        SQL.Q(SubsonicProviderHelpers.Basico,
              "UPDATE M_TurmaAgrupadaParaMISI" & _
              " SET Recorrente = 0" & _
              " WHERE Recorrente IS NULL",
              SQL.EmptyParam)

    End Sub

    ''' <summary>
    ''' Creates D_ExportacaoMISILOG in a single CriaTabela call, from a map of eleven column names
    ''' to SQL Server type strings. No data is written.
    ''' </summary>
    Private Sub Actualiza_2013_04_08_10_45_00()

        ' Keys are column names and values are their type text. Because the indexer assigns, a
        ' repeated key would replace the earlier type rather than add a second column.
        Dim campos As New Dictionary(Of String, String)
        campos("FK_ExportacaoMISI") = "INT"
        campos("EnviouFicheiro") = "BIT"
        campos("EnvioComSucesso") = "BIT"
        campos("RelatorioEnvio") = "VARCHAR(255)"
        campos("DataEnvio") = "DATETIME"
        campos("VersaoSoftware") = "VARCHAR(50)"
        ' IMAGE is SQL Server's legacy variable-length binary type. The error report and the XML
        ' file go into binary columns, while NomeFicheiroXML holds only a name of up to 50
        ' characters.
        campos("RelatorioErros") = "IMAGE"
        campos("FicheiroXML") = "IMAGE"
        campos("NomeFicheiroXML") = "VARCHAR(50)"
        campos("EnderecoIP") = "VARCHAR(50)"
        campos("Utilizador") = "VARCHAR(255)"
        CriaTabela("D_ExportacaoMISILOG", campos)

    End Sub

    ''' <summary>
    ''' The new column is filled from the global setting before the summary grouping runs.
    ''' </summary>
    Private Sub Actualiza_2013_04_09_10_20_00(versao As String)

        ' The column is created first because the UPDATE in the first Using block writes it. The
        ' CriaCampo result is not checked, so the fill below runs on every call.
        CriaCampo("SumarioNaoLectivoRestritoAoHorario", "C_ConfiguracaoSumarioTurma", "BIT")
        Dim utilizador = "INOVAR+AZ " + versao
        ' The value is formatted into the UPDATE text as a literal 0 or 1. Example:
        ' RestringeDatasSumario = 1 in the row read gives isChecked 1, so every class row still
        ' NULL becomes 1; a NULL or 0 there gives 0.
        Dim isChecked As Integer
        ' The CASE turns NULL or any value other than 1 into 0, so isChecked is always 0 or 1.
        ' Only the first row of D_Configuracao is read.
        Using tblConfigSumarioIsRestrito = SQL.Q(SubsonicProviderHelpers.Basico,
                                                 "SELECT CASE WHEN (RestringeDatasSumario = 1) THEN 1 ELSE 0 END FROM D_Configuracao",
                                                 SQL.EmptyParam)
            isChecked = tblConfigSumarioIsRestrito.FirstCell(Of Integer)(0)
            ' Only rows still NULL get the global value, so per-class settings already chosen are
            ' kept and a rerun changes nothing.
            SQL.X(SubsonicProviderHelpers.Basico,
                  ("UPDATE C_ConfiguracaoSumarioTurma" & _
                   " SET SumarioNaoLectivoRestritoAoHorario = {0}, ModifiedBy = '{1}', ModifiedOn = GETDATE()" & _
                   " WHERE SumarioNaoLectivoRestritoAoHorario IS NULL").FormatWith(isChecked, utilizador),
                  SQL.EmptyParam)
        End Using
        'Sumários do mesmo horário com mais de uma disciplina associada
        Using tblSumariosAConjunto = SQL.Q(SubsonicProviderHelpers.Basico,
                                           "SELECT FK_Professor, FK_Disciplina, DataSumario, HoraInicio" & _
                                           " FROM P_ProfessorSumario" & _
                                           " WHERE SumarioAulasConjuntas = '' " & _
                                           " AND DataSumario >= '20120901' " & _
                                           " AND HoraInicio IS NOT NULL" & _
                                           " GROUP BY FK_Professor, FK_Disciplina, DataSumario, HoraInicio" & _
                                           " HAVING COUNT(PK_ProfessorSumario) > 1",
                                           SQL.EmptyParam)
            ' The query picks groups of two or more summaries sharing teacher, discipline, date
            ' and start time, dated from 2012-09-01 and with SumarioAulasConjuntas equal to ''; a
            ' NULL there does not match '' and is left out.
            tblSumariosAConjunto.TableName = "P_ProfessorSumario"
            ' The groups are logged before any update, so the log holds them as they were found.
            SetLog("2CBD0B56-4388-41AC-8F6F-276905A07D4B", tblSumariosAConjunto.Serialize, versao)
            ' Example: teacher 5, discipline 12 and three summaries dated 2012-10-03 at 08:30, all
            ' with SumarioAulasConjuntas equal to '', give one grouped row. The loop makes one
            ' GUID for that row, and a single UPDATE writes it into all three summaries.
            For Each row As DataRow In tblSumariosAConjunto.Rows
                Dim idProfessor As Integer = row.Try("FK_Professor", 0)
                Dim idDisciplina As Integer = row.Try("FK_Disciplina", 0)
                ' The date and time read here come from rows already limited to DataSumario from
                ' 2012-09-01 and HoraInicio not NULL.
                Dim dataSumario As DateTime = row.Try("DataSumario", New DateTime(1900, 1, 1))
                Dim horaSumario As String = row.Try("HoraInicio", "")
                ' One new GUID per group, shared by all its summaries. The UPDATE filters only on
                ' the four keys, so every summary with them gets this GUID whatever
                ' SumarioAulasConjuntas held before.
                Dim sumarioAConjunto As String = Guid.NewGuid().ToString()
                ' The date is written as yyyyMMdd, like the '20120901' literal above; SQL Server
                ' reads that form the same under any language setting.
                SQL.X(SubsonicProviderHelpers.Basico,
                      ("UPDATE P_ProfessorSumario" + _
                       " SET SumarioAulasConjuntas = '{0}', ModifiedBy = '{1}', ModifiedOn = GETDATE()" + _
                       " FROM P_ProfessorSumario" + _
                       " WHERE FK_Professor = {2} " + _
                            " AND FK_Disciplina = {3} " + _
                            " AND DataSumario = '{4}' " + _
                            " AND HoraInicio = '{5}'").FormatWith(sumarioAConjunto, utilizador, _
                                                                  idProfessor, idDisciplina, _
                                                                  dataSumario.ToString("yyyyMMdd"), _
                                                                  horaSumario),
                      SQL.EmptyParam)
            Next
        End Using

    End Sub

    ''' <summary>
    ''' New Inicio and Fim columns replace the split IP parts: create, insert, convert, log, then
    ''' drop, in that order.
    ''' </summary>
    Private Sub Actualiza_2013_04_10_20_00_00(versao As String)

        ' Both columns must exist before the INSERT below, which writes Inicio and Fim directly.
        CriaCampo("Inicio", "D_GamaIPs", "VARCHAR(50)")
        CriaCampo("Fim", "D_GamaIPs", "VARCHAR(50)")

        Dim utilizador = "INOVAR+AZ " + versao

        ' '::1' is the IPv6 loopback address, stored as both ends of a fixed range for the school
        ' in fkEscola. Its Inicio is set at insert, so the conversion below skips it. Each run of
        ' this step inserts one more such row, since no existence check precedes it.
        SQL.X(SubsonicProviderHelpers.Basico,
              ("INSERT INTO D_GamaIPs (FK_Escola, IPFixo, Inicio, Fim, CreatedOn, CreatedBy)" & _
               " VALUES ({0}, 1, '::1', '::1', GETDATE(), '{1}')").FormatWith(fkEscola, utilizador),
              SQL.EmptyParam)

        Try
            SQL.X(SubsonicProviderHelpers.Basico,
                  ("UPDATE D_GamaIPs SET Inicio = IPParte_I_II_III + '.' + IPParte_IV_Inicio," & _
                                        " Fim = IPParte_I_II_III + '.' + IPParte_IV_Fim," & _
                                        " ModifiedBy = '{0}', ModifiedOn = GETDATE()" & _
                   " WHERE Inicio IS NULL").FormatWith(utilizador),
                  SQL.EmptyParam)
        Catch ex As Exception
        End Try

        ' The whole table is logged after the conversion but before the three drops below, so the
        ' old octet parts survive only in this log entry; moving the EliminaCampo calls above this
        ' block would lose them.
        Using tabela = SQL.Q(SubsonicProviderHelpers.Basico,
                             "SELECT * FROM D_GamaIPs",
                             SQL.EmptyParam)
            ' Naming the DataTable carries the table name into the serialized snapshot, as the
            ' summary step does for P_ProfessorSumario. The SetLog key here is a fixed GUID string
            ' that differs from the one used there.
            tabela.TableName = "D_GamaIPs"
            SetLog("E88F4FDE-8C8A-45BE-AEB3-ED83CDE64BB0", tabela.Serialize, versao)
        End Using

        ' These drops sit outside the Try, so a failure in any of them propagates out of this
        ' step. After all three run, the ranges are held only in Inicio and Fim.
        EliminaCampo("IPParte_I_II_III", "D_GamaIPs")
        EliminaCampo("IPParte_IV_Inicio", "D_GamaIPs")
        EliminaCampo("IPParte_IV_Fim", "D_GamaIPs")

        ' Ids run from 419 to 494 with 462 and 463 not used; all are created before the course
        ' builders below run.
        CriaNovasDisciplinas(419, "Ciências da Terra e da Vida", "Ciênc. Terra Vida", "C.T.V.", 1)
        CriaNovasDisciplinas(420, "Ciências do Ambiente", "Ciênc. do Ambiente", "C.AMB", 1)
        CriaNovasDisciplinas(421, "Ciências Físico-Químicas", "Ciênc. Fís.-Quí.", "C.F.Q", 1)
        CriaNovasDisciplinas(422, "Comunicação e Difusão", "Comunic. e Difusão", "C.DIF", 1)
        CriaNovasDisciplinas(423, "Desenho de Projecto", "Desenho de Projecto", "D.P.", 1)
        CriaNovasDisciplinas(424, "Desenho e Geometria Descritiva A", "Des. Geom. Desc. A", "DGD-A", 1)
        CriaNovasDisciplinas(425, "Desenho e Geometria Descritiva B", "Des. Geom. Descr. B", "DGD-B", 1)
        CriaNovasDisciplinas(426, "Desenho Técnico", "DESENHO TÉCNICO", "D.Tec", 1)
        CriaNovasDisciplinas(427, "Electricidade", "Electricidade", "Elect", 1)
        ' Ids 427 and 428 share the abbreviation 'Elect', so only the id and the longer names tell
        ' them apart.
        CriaNovasDisciplinas(428, "Electrónica", "Electrónica", "Elect", 1)
        CriaNovasDisciplinas(429, "Elementos de Topografia", "Elem. Topografia", "E.Top", 1)
        CriaNovasDisciplinas(430, "Estrutura, Organização e Tratamento de Dados", "", "", 1)
        CriaNovasDisciplinas(431, "Física e Química", "Est. Org. Trat. Dados", "EOTD", 1)
        CriaNovasDisciplinas(432, "História da Arte", "História Arte", "H.Art", 1)
        CriaNovasDisciplinas(433, "Introdução à Economia", "Int. Economia", "I.Eco", 1)
        CriaNovasDisciplinas(434, "Introdução à Filosofia", "Introd. à Filosofia", "I.Fil", 1)
        CriaNovasDisciplinas(435, "Introdução ao Desenvolvimento Económico-Social", "I. Desenv. Econ. Soc.", "IDES", 1)
        CriaNovasDisciplinas(436, "Introdução ao Direito", "Int. Direito", "I.Dir", 1)
        CriaNovasDisciplinas(437, "Latim", "Latim", "Latim", 1)
        CriaNovasDisciplinas(438, "Legislação, Organização e Planeamento", "Leg., Org. Planeam.", "L.O.P", 1)
        CriaNovasDisciplinas(439, "Marketing", "Marketing", "Mark", 1)
        CriaNovasDisciplinas(440, "Materiais e Técnicas de Expressão Plástica", "Mat. Téc. Exp. Plást.", "MTEP", 1)
        CriaNovasDisciplinas(441, "Métodos Quantitativos", "Mét. Quantitativos", "M.Qua", 1)
        CriaNovasDisciplinas(442, "Microprocessadores", "Microprocessadores", "Microp", 1)
        CriaNovasDisciplinas(443, "Micros e Computadores", "Micros Computadores", "M.C.", 1)
        CriaNovasDisciplinas(444, "Oficina de Design", "Oficina Design", "O.D.", 1)
        CriaNovasDisciplinas(445, "Pesquisa Documental", "Pesquisa Doc.", "P.D.", 1)
        CriaNovasDisciplinas(446, "Práticas Oficinais e Laboratoriais", "Prát. Ofic. Lab.", "P.O.L.", 1)
        CriaNovasDisciplinas(447, "Produção e Realização Audiovisual", "Prod. Real. Audiovis.", "P.R.A.", 1)
        CriaNovasDisciplinas(448, "Propedeutica Comercial", "P. Comercial", "P.Com.", 1)
        CriaNovasDisciplinas(449, "Psicossociologia", "Psicossociologia", "Psico", 1)
        CriaNovasDisciplinas(450, "Sist. Explo. Arq. Computadores", "Sist. Explo. Arq. Comp.", "S.E.A.C.", 1)
        CriaNovasDisciplinas(451, "Sistemas de Transmissão", "Sis. Transmissão", "S.T.", 1)
        CriaNovasDisciplinas(452, "Sistemas Digitais", "Sis. Digitais", "S.Dig.", 1)
        CriaNovasDisciplinas(453, "Técnicas Audiovisuais", "Téc. Audiovisuais", "T.A.", 1)
        CriaNovasDisciplinas(454, "Técnicas e Linguagens de Programação", "Téc. Ling. Prog.", "T.L.P.", 1)
        CriaNovasDisciplinas(455, "Técnicas Jornalísticas", "Téc. Jornalística", "T.J.", 1)
        CriaNovasDisciplinas(456, "Tecnologia Aplicada", "Téc. Aplicada", "T.Aplic.", 1)
        CriaNovasDisciplinas(457, "Tecnologias", "Tecnologias", "Tecn.", 1)
        CriaNovasDisciplinas(458, "Teoria da Arte e do Design", "Teo. Arte Design", "T.A.D.", 1)
        CriaNovasDisciplinas(459, "Teoria da Comunicação", "Teo. Comunicação", "T.C.", 1)
        CriaNovasDisciplinas(460, "Teoria do Design", "Teo. Design", "T.D.", 1)
        CriaNovasDisciplinas(461, "Trabalhos de Aplicação", "Trab. Aplicação", "T.Apl.", 1)
        CriaNovasDisciplinas(464, "Oficina de Expressão Dramática", "Of. Expr. Dramática", "O.E.D.", 1)
        CriaNovasDisciplinas(465, "Técnicas de Organização Empresarial", "Téc. Org. Empresarial", "T.O.E.", 1)
        CriaNovasDisciplinas(466, "Técnicas Laboratoriais - Física", "Téc. Lab. Física", "T.L.F.", 1)
        CriaNovasDisciplinas(467, "Técnicas Laboratoriais - Química", "Téc. Lab. Química", "T.L.Q.", 1)
        CriaNovasDisciplinas(468, "Técnicas Laboratoriais - Biologia", "Téc. Lab. Biologia", "T.L.B.", 1)
        CriaNovasDisciplinas(469, "Técnicas Laboratoriais - Geologia", "Téc. Lab. Geologia", "T.L.G.", 1)
        CriaNovasDisciplinas(470, "Desporto", "Desporto", "Desp.", 1)
        CriaNovasDisciplinas(471, "Introdução às Tecnologias da Informação", "Int. Tec. Info.", "I.T.I.", 1)
        CriaNovasDisciplinas(472, "Aplicações de Electrónica", "Aplic. Electrónica", "Ap. Ele.", 1)
        CriaNovasDisciplinas(473, "Desenho Técnico - Construção Civil", "D. Téc. - Construção Civil", "D.T.-C.C.", 1)
        CriaNovasDisciplinas(474, "Desenho Técnico - Mecânica", "D. Téc. - Mecânica", "D.T.-M.", 1)
        CriaNovasDisciplinas(475, "Técnicas de Tradução - Alemão", "Téc. Tradução - Alemão", "T.T.A.", 1)
        CriaNovasDisciplinas(476, "Técnicas de Tradução - Francês", "Téc. Tradução - Francês", "T.T.F.", 1)
        CriaNovasDisciplinas(477, "Técnicas de Tradução - Inglês", "Téc. Tradução - Inglês", "T.T.I.", 1)
        CriaNovasDisciplinas(478, "Tecnologias: vidro; cerâmica; têxteis; metais; gravura/serigrafia; fotografia/vídeo; pintura/escultura", "Tecnologias", "Tecno", 1)
        CriaNovasDisciplinas(479, "Tecnologias e Planeamento da Edificação", "Tec. P. Edi.", "T.P.E.", 1)
        CriaNovasDisciplinas(480, "Representação Gráfica de Projecto", "Rep. Gráfica Proj.", "R.G.P.", 1)
        CriaNovasDisciplinas(481, "Informática Aplicada", "Inf. Aplicada", "Inf.A.", 1)
        CriaNovasDisciplinas(482, "Técnicas de Computação Gráfica", "Tec. Comp. Gráfica", "T.C.G.", 1)
        CriaNovasDisciplinas(483, "Estrutura e Técnicas Empresariais", "Est. Téc. Empresariais", "E.T.E.", 1)
        CriaNovasDisciplinas(484, "Comércio Electrónico", "C. Electrónico", "C.E.", 1)
        CriaNovasDisciplinas(485, "Electrónica Analógica e Digital", "Ele. Analógica Dig.", "E.A.D.", 1)
        CriaNovasDisciplinas(486, "Sistemas Computorizados", "Sis. Comp.", "S.C.", 1)
        CriaNovasDisciplinas(487, "Sistemas Automáticos", "Sis. Auto.", "S.A.", 1)
        CriaNovasDisciplinas(488, "Design e Comunicação", "Design Com.", "D.C.", 1)
        CriaNovasDisciplinas(489, "Informação e Jornalismo", "Inf. Jornalismo", "I.J.", 1)
        CriaNovasDisciplinas(490, "Técnicas de Comunicação Social", "Téc. Com. Social", "T.C.S.", 1)
        CriaNovasDisciplinas(491, "Análise Financeira", "A. Financeira", "A.F.", 1)
        ' The name 'Aplicações Informáticas' was already given to id 416 in the curriculum step.
        ' This is a separate discipline under id 492, with its own short forms.
        CriaNovasDisciplinas(492, "Aplicações Informáticas", "Apl. Informáticas", "A.I.", 1)
        CriaNovasDisciplinas(493, "Artes Gráficas", "Artes G.", "A.G.", 1)
        CriaNovasDisciplinas(494, "Bioquímica", "Bioquímica", "B.", 1)

        ' Looks up the two option types by Designacao before any insert, so the check below can
        ' decide whether they are added.
        Dim strSQL As String = _
            "SELECT * FROM C_TipoDisciplinaSecundario" & _
            " WHERE Designacao IN" & _
            " ('EspecíficaOpcoesA', 'EspecíficaOpcoesB')"
        Using tipos = SQL.Q(SubsonicProviderHelpers.Basico,
                            strSQL,
                            SQL.EmptyParam)
            ' Both types are inserted only when neither exists; if just one is present, nothing is
            ' added. The two INSERTs go in one batch.
            If tipos.Rows.Count = 0 Then
                ' strSQL is reused as the shared INSERT prefix and appended twice below, once for
                ' each Designacao.
                strSQL = "INSERT INTO C_TipoDisciplinaSecundario" & _
                         " (Designacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES"
                ' Example: the batch is the prefix followed by ('EspecíficaOpcoesA', GETDATE(),
                ' 'INOVAR+AZ ' plus versao, GETDATE(), the same stamp), then a semicolon, then the
                ' same text for EspecíficaOpcoesB, all sent in one SQL.X call.
                SQL.X(SubsonicProviderHelpers.Basico,
                      strSQL + " ('EspecíficaOpcoesA', GETDATE(), '" + utilizador + "', GETDATE(), '" + utilizador + "'); " + _
                      strSQL + " ('EspecíficaOpcoesB', GETDATE(), '" + utilizador + "', GETDATE(), '" + utilizador + "'); ",
                      SQL.EmptyParam)
            End If
        End Using

        ' The course builders run only after the discipline ids 419 to 494 and the two option
        ' types above are in place. The calls are not sorted by the numbers in their names (321,
        ' 325, 326, 323 ...), and the listed sequence is the order in which they run.
        CriaCurso321_Informatica()
        CriaCurso325_Mecanica()
        CriaCurso326_Quimica()
        CriaCurso323_ConstrucaoCivil()
        CriaCurso327_Geral_CN()
        CriaCurso324_ElectotecniaElectonica()
        CriaCurso328_Design()
        CriaCurso329_ArtesOficios()
        CriaCurso330_Geral()
        CriaCurso331_Administracao()
        CriaCurso333_Economico_Social()
        CriaCurso332_ServicosComerciais()
        CriaCurso334_Comunicacao()
        CriaCurso335_Humanidades()
        CriaCurso336_DesenhoProj()
        CriaCurso337_InformaticaGestao()
        CriaCurso338_ElectronicaComp()
        CriaCurso339_ComunicacaoSocial()
        ' CursosArtisticos runs last, after every numbered course builder.
        CursosArtisticos()

    End Sub

#End Region

End Class
End Namespace
