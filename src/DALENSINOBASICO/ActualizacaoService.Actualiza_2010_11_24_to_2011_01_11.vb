' Upgrade steps for the school-management database, each a private Boolean function on the partial
' ActualizacaoService class whose name carries a timestamp. Each step calls shared helpers
' (CriaCampo, CriaTabela, EliminaCampo, ExecuteSQL, CriaNovasDisciplinas,
' CriaCurriculoOficialComCodigoInterno) inside a Try. The first exception ends the step: it logs a
' fixed error code with the message through EscreveLogErro and returns False. Otherwise the step
' returns True. The first step is the largest. It adds columns and tables, backfills enrolment
' dates, flags regional courses, then creates subjects and official curricula with a numeric value
' per subject, year and position. Later steps add or drop single columns, prune curricular
' distributions and normalise NULL course flags.
Imports System.Data.OleDb
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Dates
Imports System.Linq
Imports LorroTix.SubSonicHelper.ConnString
Imports ServiceStack.OrmLite

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Actualizações para a Versão 3.0"

    ''' <summary>
    ''' Order inside matters: DataMatricula is created before the backfill writes it, and subjects
    ''' 166–175 are created before any curriculum string that references them. There is no
    ''' transaction here, so statements that ran before an exception stay applied when the step
    ''' returns False.
    ''' </summary>
    Private Function Actualiza_2010_11_24_15_02_00() As Boolean
        Try

            ' Every column added in this step is declared NULL, so existing rows stay valid
            ' without a default value.
            CriaCampo("FK_MatrizCurricular", "D_DisciplinaTurmaMISI", "INT NULL")

            CriaTabela("M_EstatutoAlunoMedidasCorrectivas")

            CriaTabela("M_EstatutoAlunoProvasRecuperacao")

            CriaCampo("Ordem", "D_TabelaAvaliacaoQuantitativaQualitativa", "INT NULL")

            CriaCampo("DataMatricula", "M_Matricula", "DATETIME NULL")

            ' Gets each school year of the current school (fkEscola) with its first-period start
            ' date. When ISDATE rejects P1DataInicio, the date falls back to 25 September of that
            ' year, built as a dd-mm-yyyy string and parsed with style 105. For example, Ano 2010
            ' becomes 25-09-2010.
            Dim sql As String = "SELECT Ano, " & _
                                "CASE WHEN (ISDATE(P1DataInicio) = 1) THEN P1DataInicio " & _
                                "ELSE CONVERT(DATETIME, '25-09-' + CAST(Ano AS VARCHAR(4)), 105) " & _
                                "END P1DataInicio " & _
                                "FROM D_AnoLectivo " & _
                                "WHERE FK_Escola = " & Me.fkEscola

            ' The read goes through the Ident provider, while every write in this step goes
            ' through Basico.
            Dim ds As DataTable = GetDataSet(SubsonicProviderHelpers.Ident, sql).Tables(0)

            ' Runs one UPDATE per school year. Because of the DataMatricula IS NULL filter, dates
            ' already present are never overwritten, and re-running the step changes nothing
            ' already filled.
            For Each dR As DataRow In ds.Rows
                sql = "UPDATE M_Matricula SET DataMatricula = '" & CDate(dR("P1DataInicio")).ToSqlDate & "' " & _
                        "WHERE FK_Turma IN (SELECT PK_Turma FROM M_Turma WHERE AnoLectivo = " & dR("Ano") & ") " & _
                        "AND DataMatricula IS NULL"

                ' When a year has no classes or no undated enrolments, the statement simply
                ' affects zero rows.
                ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)
            Next

            'Currículos Acores SQL
            Dim sqlTemplate As String = "UPDATE C_Curso SET CurriculoAcores = 1, ModifiedOn = GETDATE() WHERE Nome = '{0}' AND CursoOficial = 1; "
            ' Seven statements are joined with semicolons and sent as one batch. Each flags only
            ' the official course with that exact name; a name that does not exist updates nothing
            ' and raises no error.
            sql = String.Format(sqlTemplate, "Despacho Normativo Nº34/2001") & _
                  String.Format(sqlTemplate, "Despacho Nº 858/2009") & _
                  String.Format(sqlTemplate, "Despacho Normativo Nº34/2009") & _
                  String.Format(sqlTemplate, "OP-II 2009") & _
                  String.Format(sqlTemplate, "OP-III 2009") & _
                  String.Format(sqlTemplate, "OP-PROF 2009") & _
                  String.Format(sqlTemplate, "CID-DOV 2009")
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)

            '*************************************************************************************
            '*************************************************************************************
            Dim disciplinas As String = ""
            ' Each key has three '#'-separated numbers: a subject id, a year inside the range
            ' later passed to CriaCurriculoOficialComCodigoInterno, and the subject's position in
            ' the disciplinas string. The value is a Double. Dictionary.Add throws on a repeated
            ' key, which would abort the whole step.
            Dim sequencias As New Dictionary(Of String, Double)
            '*************************************************************************************
            '*************************************************************************************

            'Criar as novas disciplinas
            'Pré-Escolar
            CriaNovasDisciplinas(166, "Área de Expressão/Comunicação", "A.E./C.", "AE/C", 1)
            ' The explicit ids 166 and 167 are the ones the pre-school disciplinas string refers
            ' to, so they must exist before the curriculum call.
            CriaNovasDisciplinas(167, "Área de Conhecimento do Mundo", "A.C.M.", "ACM", 1)

            '*****************************************************************************
            'Criar os Curriculos a "pedinchar"
            'Currículo Pré-escolar
            disciplinas = "1,1,0#166,2,0#167,3,0"

            'Pré-Escolar * 4 Dias
            sequencias.Clear()
            ' disciplinas holds '#'-separated entries, each of three comma-separated numbers:
            ' subject id, position, and a third value that is 0 here. This pre-school set has 4
            ' years × 3 positions = 12 keys, all with value 0.
            With sequencias
                .Add("1#1#1", 0)
                .Add("166#1#2", 0)
                .Add("167#1#3", 0)

                .Add("1#2#1", 0)
                .Add("166#2#2", 0)
                .Add("167#2#3", 0)

                .Add("1#3#1", 0)
                .Add("166#3#2", 0)
                .Add("167#3#3", 0)

                .Add("1#4#1", 0)
                .Add("166#4#2", 0)
                .Add("167#4#3", 0)
            End With
            ' The range 1 to 4 matches the middle part of every key above, and 135 is this
            ' curriculum's internal code; codes 135–143 are used in sequence through this step.
            CriaCurriculoOficialComCodigoInterno("PRE - DL Nº 21/2010/A", "Decreto Lei Nº 21/2010/A", 1, 5, disciplinas, "Pré-Escolar", "Pré-Escolar", 1, 4, sequencias, 135, True, True)

            '*****************************************************************************
            'Criar as novas disciplinas
            '1º CEB
            CriaNovasDisciplinas(168, "Português", "PORT.", "PORT", 1)
            ' Ids 168–170 are created here because the 1st-cycle string and most later strings
            ' reference them.
            CriaNovasDisciplinas(169, "Expressões", "EXP.", "EXP", 1)
            CriaNovasDisciplinas(170, "Cidadania", "CID.", "CID", 1)

            '*****************************************************************************
            'Criar os Curriculos a "pedinchar"
            'Currículo 1º CEB
            disciplinas = "168,1,0#5,2,0#6,3,0#169,4,0#13,5,21#14,6,21#15,7,21#16,8,21#12,9,0#170,10,0"

            '1º CEB * 4 Dias
            sequencias.Clear()
            ' Years 5–8 repeat the same ten values. Each year sums to 6+6+4+4.5+4×1.3+0.75+1 =
            ' 27.45. Subjects 13–16 sit at positions 5–8, which carry 21 as their third value in
            ' disciplinas.
            With sequencias
                .Add("168#5#1", 6)
                .Add("5#5#2", 6)
                .Add("6#5#3", 4)
                .Add("169#5#4", 4.5)
                .Add("13#5#5", 1.3)
                .Add("14#5#6", 1.3)
                .Add("15#5#7", 1.3)
                .Add("16#5#8", 1.3)
                .Add("12#5#9", 0.75)
                .Add("170#5#10", 1)

                .Add("168#6#1", 6)
                .Add("5#6#2", 6)
                .Add("6#6#3", 4)
                .Add("169#6#4", 4.5)
                .Add("13#6#5", 1.3)
                .Add("14#6#6", 1.3)
                .Add("15#6#7", 1.3)
                .Add("16#6#8", 1.3)
                .Add("12#6#9", 0.75)
                .Add("170#6#10", 1)

                .Add("168#7#1", 6)
                .Add("5#7#2", 6)
                .Add("6#7#3", 4)
                .Add("169#7#4", 4.5)
                .Add("13#7#5", 1.3)
                .Add("14#7#6", 1.3)
                .Add("15#7#7", 1.3)
                .Add("16#7#8", 1.3)
                .Add("12#7#9", 0.75)
                .Add("170#7#10", 1)

                .Add("168#8#1", 6)
                .Add("5#8#2", 6)
                .Add("6#8#3", 4)
                .Add("169#8#4", 4.5)
                .Add("13#8#5", 1.3)
                .Add("14#8#6", 1.3)
                .Add("15#8#7", 1.3)
                .Add("16#8#8", 1.3)
                .Add("12#8#9", 0.75)
                .Add("170#8#10", 1)
            End With
            ' 40 keys (4 years × 10 positions) cover the range 5–8 passed here.
            CriaCurriculoOficialComCodigoInterno("1º Ciclo - DL Nº 21/2010/A", "Decreto Lei Nº 21/2010/A", 2, 5, disciplinas, "", "", 5, 8, sequencias, 136, True, True)


            '2º CEB Criar Curriculo
            disciplinas = "168,1,0#13,2,21#14,3,21#15,4,21#16,5,21#36,6,0#5,7,0#17,8,0#18,9,0#19,10,0#20,11,0#170,12,0#12,13,0"

            '2º CEB * 5 Disciplinas
            sequencias.Clear()
            ' Subject 18 gets 1 in year 9 and 2 in year 10, and subject 19 the reverse. Both years
            ' therefore total 2.5+5×1.5+2.5+1.5+1+2+1.5+1+0.5 = 20.
            With sequencias
                .Add("168#9#1", 2.5)
                .Add("13#9#2", 1.5)
                .Add("14#9#3", 1.5)
                .Add("15#9#4", 1.5)
                .Add("16#9#5", 1.5)
                .Add("36#9#6", 1.5)
                .Add("5#9#7", 2.5)
                .Add("17#9#8", 1.5)
                .Add("18#9#9", 1)
                .Add("19#9#10", 2)
                .Add("20#9#11", 1.5)
                .Add("170#9#12", 1)
                .Add("12#9#13", 0.5)

                .Add("168#10#1", 2.5)
                .Add("13#10#2", 1.5)
                .Add("14#10#3", 1.5)
                .Add("15#10#4", 1.5)
                .Add("16#10#5", 1.5)
                .Add("36#10#6", 1.5)
                .Add("5#10#7", 2.5)
                .Add("17#10#8", 1.5)
                .Add("18#10#9", 2)
                .Add("19#10#10", 1)
                .Add("20#10#11", 1.5)
                .Add("170#10#12", 1)
                .Add("12#10#13", 0.5)
            End With
            ' Range 9–10 matches the 26 keys above.
            CriaCurriculoOficialComCodigoInterno("2º Ciclo - DL Nº 21/2010/A", "Decreto Lei Nº 21/2010/A", 3, 1, disciplinas, "", "", 9, 10, sequencias, 137, True, True)


            '3º CEB Criar Curriculo
            disciplinas = "168,1,0#13,2,22#14,3,22#15,4,22#16,5,22#13,6,24#14,7,24#15,8,24#16,9,24#29,10,0#30,11,0#5,12,0#31,13,0#32,14,0#33,15,0#34,16,0#20,17,0#170,18,0#12,19,0"

            '3º CEB * 5 Disciplinas
            sequencias.Clear()
            ' Subjects 13–16 each appear twice, at positions 2–5 (third value 22) and 6–9 (third
            ' value 24). The position part is what keeps keys such as "13#11#2" and "13#11#6"
            ' distinct. Years 11 and 12 each total 27; year 13 totals 28.5.
            With sequencias
                .Add("168#11#1", 2.5)
                .Add("13#11#2", 1.5)
                .Add("14#11#3", 1.5)
                .Add("15#11#4", 1.5)
                .Add("16#11#5", 1.5)
                .Add("13#11#6", 1.5)
                .Add("14#11#7", 1.5)
                .Add("15#11#8", 1.5)
                .Add("16#11#9", 1.5)

                .Add("29#11#10", 1.5)
                .Add("30#11#11", 1)
                .Add("5#11#12", 2.5)
                .Add("31#11#13", 1.5)
                .Add("32#11#14", 1)

                .Add("33#11#15", 1)
                .Add("34#11#16", 1)
                .Add("20#11#17", 1.5)
                .Add("170#11#18", 1)
                .Add("12#11#19", 0.5)

                .Add("168#12#1", 2.5)
                .Add("13#12#2", 1.5)
                .Add("14#12#3", 1.5)
                .Add("15#12#4", 1.5)
                .Add("16#12#5", 1.5)
                .Add("13#12#6", 1.5)
                .Add("14#12#7", 1.5)
                .Add("15#12#8", 1.5)
                .Add("16#12#9", 1.5)

                .Add("29#12#10", 1)
                .Add("30#12#11", 1.5)
                .Add("5#12#12", 2.5)
                .Add("31#12#13", 1)
                .Add("32#12#14", 1.5)

                .Add("33#12#15", 1)
                .Add("34#12#16", 1)
                .Add("20#12#17", 1.5)
                .Add("170#12#18", 1)
                .Add("12#12#19", 0.5)

                .Add("168#13#1", 2.5)
                .Add("13#13#2", 1.5)
                .Add("14#13#3", 1.5)
                .Add("15#13#4", 1.5)
                .Add("16#13#5", 1.5)
                .Add("13#13#6", 1.5)
                .Add("14#13#7", 1.5)
                .Add("15#13#8", 1.5)
                .Add("16#13#9", 1.5)

                .Add("29#13#10", 1.5)
                .Add("30#13#11", 1.5)
                .Add("5#13#12", 2.5)
                .Add("31#13#13", 1)
                .Add("32#13#14", 1.5)

                .Add("33#13#15", 1.5)
                .Add("34#13#16", 1.5)
                .Add("20#13#17", 1.5)
                .Add("170#13#18", 1)
                .Add("12#13#19", 0.5)
            End With
            ' Range 11–13 matches the 57 keys above (3 years × 19 positions).
            CriaCurriculoOficialComCodigoInterno("3º Ciclo - DL Nº 21/2010/A", "Decreto Lei Nº 21/2010/A", 4, 1, disciplinas, "", "", 11, 13, sequencias, 138, True, True)

            '*****************************************************************************
            'Criar as novas disciplinas
            'OP-I Port 53/2010
            CriaNovasDisciplinas(171, "Expressão Artística", "EXP.A", "EXPA", 1)
            ' Subjects 171 and 172 are created before the four curricula below reference them.
            CriaNovasDisciplinas(172, "Área de Projecto Formativo", "A.P.F.", "APF", 1)

            '*****************************************************************************
            'Criar os Curriculos a "pedinchar"
            'Currículo OP-I Port 53/2010
            disciplinas = "168,1,0#5,2,0#38,3,0#13,4,22#14,5,22#15,6,22#16,7,22#171,8,0#20,9,0#40,10,0#172,11,0"

            ' Clearing keeps only this curriculum's keys. Without it the 3rd-cycle entries would
            ' be passed along too, and a reused key would make Add throw.
            sequencias.Clear()
            ' A single year, 8, totals 3+3+2+4×1+1.5+1.5+1+4 = 20.
            With sequencias
                .Add("168#8#1", 3)
                .Add("5#8#2", 3)
                .Add("38#8#3", 2)
                .Add("13#8#4", 1)
                .Add("14#8#5", 1)
                .Add("15#8#6", 1)
                .Add("16#8#7", 1)
                .Add("171#8#8", 1.5)
                .Add("20#8#9", 1.5)
                .Add("40#8#10", 1)
                .Add("172#8#11", 4)

            End With
            ' First and last year are both 8, so only the keys with 8 in the middle apply.
            CriaCurriculoOficialComCodigoInterno("OP-I Portaria Nº53/2010", "Portaria Nº53/2010", 6, 5, disciplinas, "", "", 8, 8, sequencias, 139, True, True)

            '*****************************************************************************
            'Criar os Curriculos a "pedinchar"
            'Currículo OP-II Port 53/2010
            disciplinas = "168,1,0#5,2,0#38,3,0#13,4,22#14,5,22#15,6,22#16,7,22#171,8,0#20,9,0#40,10,0#172,11,0"

            sequencias.Clear()
            ' The disciplinas string and the values are identical to the previous curriculum. Only
            ' the names, the numeric argument 11 and the code 140 differ.
            With sequencias
                .Add("168#8#1", 3)
                .Add("5#8#2", 3)
                .Add("38#8#3", 2)
                .Add("13#8#4", 1)
                .Add("14#8#5", 1)
                .Add("15#8#6", 1)
                .Add("16#8#7", 1)
                .Add("171#8#8", 1.5)
                .Add("20#8#9", 1.5)
                .Add("40#8#10", 1)
                .Add("172#8#11", 4)

            End With
            ' The name is passed twice, as both the name and the legal-reference argument.
            CriaCurriculoOficialComCodigoInterno("OP-II Portaria nº 53/2010", "OP-II Portaria nº 53/2010", 11, 5, disciplinas, "", "", 8, 8, sequencias, 140, True, True)


            'Criar os Curriculos a "pedinchar"
            'Currículo OP-III Port 53/2010
            disciplinas = "168,1,0#5,2,0#42,3,0#13,4,22#14,5,22#15,6,22#16,7,22#43,8,0#171,9,0#20,10,0#40,11,0#172,12,0"

            sequencias.Clear()
            ' Subject 38 is replaced by 42 and subject 43 is added at position 8, so year 8 totals
            ' 2.5+2.5+1.5+4×1.5+1.5+1+1.5+1+4 = 21.5.
            With sequencias
                .Add("168#8#1", 2.5)
                .Add("5#8#2", 2.5)
                .Add("42#8#3", 1.5)
                .Add("13#8#4", 1.5)
                .Add("14#8#5", 1.5)
                .Add("15#8#6", 1.5)
                .Add("16#8#7", 1.5)
                .Add("43#8#8", 1.5)
                .Add("171#8#9", 1)
                .Add("20#8#10", 1.5)
                .Add("40#8#11", 1)
                .Add("172#8#12", 4)

            End With
            ' Uses code 141 and the numeric argument 12; the year range is again 8–8.
            CriaCurriculoOficialComCodigoInterno("OP-III Portaria nº 53/2010", "OP-III Portaria nº 53/2010", 12, 5, disciplinas, "", "", 8, 8, sequencias, 141, True, True)

            'Criar os Curriculos a "pedinchar"
            'Currículo OP-PROF Port 53/2010
            disciplinas = "168,1,0#5,2,0#42,3,0#13,4,22#14,5,22#15,6,22#16,7,22#43,8,0#171,9,0#20,10,0#40,11,0#172,12,0"

            sequencias.Clear()
            ' Same disciplinas as the previous curriculum, but keyed on year 10. Subject 172 gets
            ' 1 instead of 4, giving a total of 18.5.
            With sequencias
                .Add("168#10#1", 2.5)
                .Add("5#10#2", 2.5)
                .Add("42#10#3", 1.5)
                .Add("13#10#4", 1.5)
                .Add("14#10#5", 1.5)
                .Add("15#10#6", 1.5)
                .Add("16#10#7", 1.5)
                .Add("43#10#8", 1.5)
                .Add("171#10#9", 1)
                .Add("20#10#10", 1.5)
                .Add("40#10#11", 1)
                .Add("172#10#12", 1)

            End With
            ' Range 10–10 matches the year part of the keys above.
            CriaCurriculoOficialComCodigoInterno("OP-PROF Portaria nº 53/2010", "OP-PROF Portaria nº 53/2010", 13, 5, disciplinas, "", "", 10, 10, sequencias, 142, True, True)


            'Criar os Curriculos a "pedinchar"
            'Currículo CID-PROF Port 76/2009
            CriaNovasDisciplinas(173, "Formação Sociocultural", "F.Sc.", "FSc", 1)
            ' Ids 173–175 are the only subjects in the curriculum created below.
            CriaNovasDisciplinas(174, "Formação Tecnológica", "F.Tec.", "FTec", 1)
            CriaNovasDisciplinas(175, "Formação Prática", "F.Pra.", "FPra", 1)

            disciplinas = "173,1,0#174,2,0#175,3,0"

            sequencias.Clear()
            ' Three positions on year 29, all with value 0, as in the pre-school set.
            With sequencias
                .Add("173#29#1", 0)
                .Add("174#29#2", 0)
                .Add("175#29#3", 0)
            End With
            ' Year 29 is both the first and the last year passed, matching the keys above.
            CriaCurriculoOficialComCodigoInterno("CID-PROF Portaria nº 76/2009", "CID-PROF Portaria nº 76/2009", 9, 5, disciplinas, "", "", 29, 29, sequencias, 143, True, True)

        Catch ex As Exception
            ' Each step logs under its own code, so a failure can be traced to the step that
            ' raised it.
            EscreveLogErro("2010.051", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Creates a single table and logs under "2010.052" on failure.
    ''' </summary>
    Private Function Actualiza_2010_12_02_19_00_00() As Boolean
        Try

            CriaTabela("P_ProfessorPresenteSumario")

        Catch ex As Exception
            EscreveLogErro("2010.052", ex.Message)
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Adds nine nullable INT columns, three for each of periods 1P, 2P and 3P, plus one nullable
    ''' BIT flag on D_Configuracao.
    ''' </summary>
    Private Function Actualiza_2010_12_06_11_15_00() As Boolean
        Try

            'Aula Previstas, Dadas e Assistidas por Período Lectivo
            CriaCampo("AulasPrevistas1P", "M_AdicaoCurriculoAluno", "INT NULL")
            CriaCampo("AulasDadas1P", "M_AdicaoCurriculoAluno", "INT NULL")
            CriaCampo("AulasAssistidas1P", "M_AdicaoCurriculoAluno", "INT NULL")

            CriaCampo("AulasPrevistas2P", "M_AdicaoCurriculoAluno", "INT NULL")
            CriaCampo("AulasDadas2P", "M_AdicaoCurriculoAluno", "INT NULL")
            CriaCampo("AulasAssistidas2P", "M_AdicaoCurriculoAluno", "INT NULL")

            CriaCampo("AulasPrevistas3P", "M_AdicaoCurriculoAluno", "INT NULL")
            CriaCampo("AulasDadas3P", "M_AdicaoCurriculoAluno", "INT NULL")
            CriaCampo("AulasAssistidas3P", "M_AdicaoCurriculoAluno", "INT NULL")

            'Faltas Lançadas por Módulo, mas permitir usar Sumários
            CriaCampo("VeSeAlunoJaTemSumario", "D_Configuracao", "BIT NULL")

        Catch ex As Exception
            EscreveLogErro("2010.053", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Drops a column; nothing here copies its data first, so its values are gone once this step
    ''' succeeds.
    ''' </summary>
    Private Function Actualiza_2010_12_15_15_10_00() As Boolean
        Try

            EliminaCampo("NumMaximoFaltas", "M_OfertaCurricular")

        Catch ex As Exception
            EscreveLogErro("2010.055", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Deletes distribution rows by joining to their curricular matrix and course.
    ''' </summary>
    Private Function Actualiza_2010_12_16_12_50_00() As Boolean
        Try

            'Remover as Distribuições Curriculares que nada têm a ver com os Anos Lectivos
            Dim sql As String = "DELETE C_DistribuicaoCurricular FROM C_DistribuicaoCurricular " & _
                               "INNER JOIN C_MatrizCurricular ON C_DistribuicaoCurricular.FK_MatrizCurricular = PK_MatrizCurricular " & _
                               "INNER JOIN C_Curso ON FK_Curso = PK_Curso " & _
                               "WHERE (FK_Ano NOT IN (9,10) AND FK_NivelEnsino = 3) OR " & _
                                     "(FK_Ano NOT IN (11,12,13) AND FK_NivelEnsino = 4) OR " & _
                                     "(FK_Ano NOT IN (5,6,7,8) AND FK_NivelEnsino = 2) OR " & _
                                     "(FK_Ano NOT IN (1,2,3,4) AND FK_NivelEnsino = 1) OR " & _
                                     "(FK_Ano NOT IN (18,19) AND FK_NivelEnsino = 14) OR " & _
                                     "(FK_Ano NOT IN (20) AND FK_NivelEnsino = 15) OR " & _
                                     "(FK_Ano NOT IN (21,22) AND FK_NivelEnsino = 16) OR " & _
                                     "(FK_Ano NOT IN (23) AND FK_NivelEnsino = 17)"
            ' A row is deleted when its course level pairs with a year outside that level's list.
            ' For example, level 4 with year 12 is kept, but level 4 with year 9 is deleted.
            ' Levels not named are untouched, and a NULL year never satisfies NOT IN, so such rows
            ' stay.
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)

        Catch ex As Exception
            EscreveLogErro("2010.056", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Declared as plain "BIT", without the NULL keyword used in earlier steps.
    ''' </summary>
    Private Function Actualiza_2010_12_20_10_35_00() As Boolean
        Try

            CriaCampo("AlunoPIEF", "M_Matricula", "BIT")

        Catch ex As Exception
            EscreveLogErro("2010.058", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds one BIT option to D_Configuracao and logs under "2010.059" on failure.
    ''' </summary>
    Private Function Actualiza_2010_12_20_15_10_00() As Boolean
        Try

            CriaCampo("SomarFaltasDisciplinaresAsFaltasInjustificadas", "D_Configuracao", "BIT")

        Catch ex As Exception
            EscreveLogErro("2010.059", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Three passes over C_Curso; each stamps ModifiedOn and ModifiedBy on the rows it changes.
    ''' </summary>
    Private Function Actualiza_2010_12_21_18_05_00() As Boolean
        Try

            Dim sqlModifiers As String = "ModifiedOn = GETDATE(), ModifiedBy = 'INOVAR-TRUNCATURA'"
            ' Turns NULL into 0 for both flags first. After the next pass, the named courses end
            ' at 1 and every other formerly NULL row ends at 0.
            Dim sqlTemplate As String = "UPDATE C_Curso SET {0} = 0, " & sqlModifiers & " WHERE {0} IS NULL; "

            Dim sql As String = String.Format(sqlTemplate, "CurriculoAcores") & _
                                String.Format(sqlTemplate, "Desactivado")
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)

            ' Unlike the first step, there is no CursoOficial = 1 filter here, so every course
            ' with one of these names is flagged.
            sqlTemplate = "UPDATE C_Curso SET CurriculoAcores = 1, " & sqlModifiers & " WHERE Nome = '{0}'; "
            sql = String.Format(sqlTemplate, "Despacho Normativo Nº34/2001") & _
                  String.Format(sqlTemplate, "Despacho Nº 858/2009") & _
                  String.Format(sqlTemplate, "Despacho Normativo Nº34/2009") & _
                  String.Format(sqlTemplate, "OP-II 2009") & _
                  String.Format(sqlTemplate, "OP-III 2009") & _
                  String.Format(sqlTemplate, "OP-PROF 2009") & _
                  String.Format(sqlTemplate, "CID-DOV 2009")
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)

            'Os oficiais estavam desactivados quando a informação dizia que NÃO estavam desactivados
            sqlTemplate = "UPDATE C_Curso SET Desactivado = 1, " & sqlModifiers & " WHERE Nome = '{0}' AND CursoOficial = 1; "
            ' Sets Desactivado to 1 on the three official courses with these exact names; that
            ' overrides the 0 written by the first pass.
            sql = String.Format(sqlTemplate, "Curso Pré-Escolar") & _
                  String.Format(sqlTemplate, "Curso 1º Ciclo Ensino Básico") & _
                  String.Format(sqlTemplate, "Curso 2º Ciclo Ensino Básico")

            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)

        Catch ex As Exception
            EscreveLogErro("2010.061", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds a BIT column to D_Configuracao and an INT column to M_OfertaTurno in one step.
    ''' </summary>
    Private Function Actualiza_2010_12_28_19_35_00() As Boolean
        Try

            CriaCampo("UsaSumarios", "D_Configuracao", "BIT")
            CriaCampo("NumeroInicialSumario", "M_OfertaTurno", "INT")

        Catch ex As Exception
            EscreveLogErro("2010.062", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Creates one table; its failure is logged under "2010.063".
    ''' </summary>
    Private Function Actualiza_2011_01_11_10_00_00() As Boolean
        Try

            CriaTabela("D_ExportacaoMISIDadosPreEscolar")

        Catch ex As Exception
            EscreveLogErro("2010.063", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

End Class
End Namespace
