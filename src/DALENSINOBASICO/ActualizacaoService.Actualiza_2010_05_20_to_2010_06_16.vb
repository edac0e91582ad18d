' Populates the ActualizacaoService partial class with dated upgrade steps that create tables,
' seed discipline and curriculum rows, and rework time-slot columns. Four steps are Boolean
' functions. Each runs its calls inside one Try block. On the first exception it logs a
' step-specific code with the message and returns False, and nothing in it reverses the calls it
' has already made. The step dated 2010-06-01 is a Sub instead: it takes a version string, returns
' at once when VerificaVersaoJaExiste reports that version, and calls GravaVersao only after all
' its calls finish. The largest step creates nine disciplines first, then ten curricula with
' fifteen matrix rows each, and those rows cite the new disciplines by id.
Imports System.Data.Sql
Imports LorroTix
Imports LorroTix.Util


Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "2010"


    ''' <summary>
    ''' Calls CriaTabela for P_ProfessorCargaHoraria and returns True. If that call throws, the
    ''' message is logged under 2010.015 and False is returned, so a caller can tell this step did
    ''' not complete.
    ''' </summary>
    Private Function Actualiza_2010_05_20() As Boolean
        Try
            CriaTabela("P_ProfessorCargaHoraria")
        Catch ex As Exception
            ' No other step in this file uses the code 2010.015, so a log line carrying it points
            ' to this method alone.
            EscreveLogErro("2010.015", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The Try block holds no statements, so this step does no work and returns True on every call.
    ''' </summary>
    Private Function Actualiza_2010_05_25_12_00_00() As Boolean
        Try
        Catch ex As Exception
            EscreveLogErro("2010.016", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Seeds reference data in a fixed order: nine disciplines with ids 129 to 137, then ten
    ''' curricula, each followed by its fifteen matrix rows keyed by that curriculum's id. All calls
    ''' share one Try. An exception in, say, the fortieth call stops every later call, logs 2010.017
    ''' and returns False, and the calls already made stay as they were.
    ''' </summary>
    Private Function Actualiza_2010_05_26_13_00_00() As Boolean
        Try
            ' Each call passes an id, a full name, a dotted abbreviation, the same letters without
            ' dots, and 1. The ids run 129 to 137 without gaps. The matrix rows below use 129–131
            ' for Protecção e Prestação de Socorros, 132–134 for Cozinha and 135–137 for Serviço
            ' de Mesa, always at positions 12 to 14, so these calls come before any curriculum
            ' that cites them.
            CriaNovasDisciplinas(129, "Tecnologias de Base", "T.B.", "TB", 1)
            CriaNovasDisciplinas(130, "Técnicas de Extinção a Incêndios", "T.E.I.", "TEI", 1)
            CriaNovasDisciplinas(131, "Técnicas de Socorro e Salvamento", "T.S.S.", "TSS", 1)
            CriaNovasDisciplinas(132, "Organização do Serviço de Cozinha e Confecção de Ementas para Restauração Colectiva", "O.S.C.C.E.R.C.", "OSCCERC", 1)
            CriaNovasDisciplinas(133, "Confecção de Ementas Tradicionais Portuguesas", "C.E.T.P.", "CETP", 1)
            CriaNovasDisciplinas(134, "Confecção de Ementas Internacionais", "C.E.I.", "CEI", 1)
            CriaNovasDisciplinas(135, "Serviço de Cafetaria, Balcão e Mesa na Restauração", "S.C.B.M.R.", "SCBMR", 1)
            CriaNovasDisciplinas(136, "Serviço de Mesa e Bar na Restauração e Hotelaria", "S.M.B.R.H.", "SMBRH", 1)
            CriaNovasDisciplinas(137, "Serviços Especiais de Mesa", "S.E.M.", "SEM", 1)

            ' The fourth argument, here 95, is repeated as the first argument of the next fifteen
            ' calls, and a new block must keep the two equal. Serviço de Mesa gets four curricula,
            ' 95 to 98. They differ only in that id and in the fifth argument, 14 to 17, while the
            ' name, profession, 26 and 811306 stay the same.
            CriaCurriculosCEFAntesDaVersao2010039("Serviço de Mesa", "Empregado/a de Mesa", 26, 95, 14, 811306)
            ' Each matrix row takes the curriculum id, a position from 1 to 15, a discipline id, a
            ' component, a domain and two numbers. The sixth argument is 21 only at positions 2 to
            ' 5 and 0 elsewhere. Positions 1 to 10 and 15 use the same discipline ids in all ten
            ' curricula (4, 13, 14, 15, 16, 71, 72, 73, 20, 65 and 78); only positions 11 to 14
            ' vary.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' For 95 the three Tecnologias Específicas rows carry 325, 300 and 275 in the last
            ' argument, which sum to 900. The same three values repeat in 96, 97 and 98, so only
            ' positions 1 to 11 tell the four Serviço de Mesa curricula apart.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 12, 135, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 13, 136, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 14, 137, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(95, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Curriculum 96 uses the same discipline ids as 95 row for row. Its last-argument
            ' values at positions 1 to 11 are 90, then 45 for each row except 90 at position 7 and
            ' 30 at position 8. Summed over all fifteen rows they give 1680, against 2580 for 95.
            CriaCurriculosCEFAntesDaVersao2010039("Serviço de Mesa", "Empregado/a de Mesa", 26, 96, 15, 811306)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 12, 135, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 13, 136, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 14, 137, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(96, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' The last-argument values for positions 1 to 11 are not specific to this area.
            ' Curriculum 97 uses exactly the same ones as 93 and 89, and 98 the same as 94 and 90.
            ' The three blocks in each group stay aligned only if they are edited together.
            CriaCurriculosCEFAntesDaVersao2010039("Serviço de Mesa", "Empregado/a de Mesa", 26, 97, 16, 811306)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 12, 135, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 13, 136, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 14, 137, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(97, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            CriaCurriculosCEFAntesDaVersao2010039("Serviço de Mesa", "Empregado/a de Mesa", 26, 98, 17, 811306)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 12, 135, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 13, 136, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 14, 137, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(98, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Cozinha repeats the Serviço de Mesa layout with ids 91 to 94 for fifth arguments 14
            ' to 17, and 811301 as the last argument. Curriculum 91 matches 95, and 92 matches 96,
            ' in every matrix argument except the curriculum id and positions 12 to 14.
            CriaCurriculosCEFAntesDaVersao2010039("Cozinha", "Cozinheiro/a", 26, 91, 14, 811301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' Cozinha's Tecnologias Específicas rows carry 350, 275 and 275. These again sum to
            ' 900, so the total of positions 12 to 14 matches Serviço de Mesa even though the
            ' split differs.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 12, 132, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 13, 133, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 14, 134, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(91, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            CriaCurriculosCEFAntesDaVersao2010039("Cozinha", "Cozinheiro/a", 26, 92, 15, 811301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 12, 132, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 13, 133, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 14, 134, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(92, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            CriaCurriculosCEFAntesDaVersao2010039("Cozinha", "Cozinheiro/a", 26, 93, 16, 811301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Position 11 is not the same subject everywhere. It is 66 in curricula 95, 96, 91 and
            ' 92, 31 in 97, 98, 93 and 94, and 32 in 89 and 90.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 12, 132, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 13, 133, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 14, 134, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(93, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            CriaCurriculosCEFAntesDaVersao2010039("Cozinha", "Cozinheiro/a", 26, 94, 17, 811301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 12, 132, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 13, 133, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 14, 134, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(94, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)


            ' Protecção e Prestação de Socorros has only two curricula, 89 and 90, with fifth
            ' arguments 16 and 17. It passes 32 instead of 26 as the third argument and 861301
            ' last.
            CriaCurriculosCEFAntesDaVersao2010039("Protecção e Prestação de Socorros", "Bombeiro/a", 32, 89, 16, 861301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            ' Positions 12 to 14 here carry 240, 295 and 315, which sum to 850 rather than the 900
            ' of the other two areas. Positions 1 to 11 and 15 equal those of 97 and 93, so
            ' curriculum 89's last arguments total 2767, which is 50 less than their 2817.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 12, 129, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 13, 130, "Tecnológica", "Tecnologias Específicas", 0, 295)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 14, 131, "Tecnológica", "Tecnologias Específicas", 0, 315)
            ' Position 15 is discipline 78 under Prática with 210 in every curriculum, and
            ' position 8 is discipline 73 with 30 in every curriculum. These two rows are the only
            ' ones identical across all ten.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(89, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            CriaCurriculosCEFAntesDaVersao2010039("Protecção e Prestação de Socorros", "Bombeiro/a", 32, 90, 17, 861301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 12, 129, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 13, 130, "Tecnológica", "Tecnologias Específicas", 0, 295)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 14, 131, "Tecnológica", "Tecnologias Específicas", 0, 315)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(90, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
        Catch ex As Exception
            ' The log line carries only the exception message, so it shows that one of these calls
            ' failed but not which curriculum or row.
            EscreveLogErro("2010.017", ex.Message)
            Return False
        End Try

        Return True
    End Function


    ''' <summary>
    ''' Unlike the other steps, this is a Sub: it takes its version string from the caller, returns
    ''' no result, and logs under that string rather than a fixed code. When VerificaVersaoJaExiste
    ''' reports the version it returns before any other call, so running it again after a success
    ''' does nothing.
    ''' </summary>
    Private Sub Actualiza_2010_06_01_17_45_00(ByVal versao As String)
        Try
            If VerificaVersaoJaExiste(versao) Then
                Return
            End If


            ' Eight tables are passed, each with its primary key column and a time-slot column.
            ' The third argument is not uniform: P_ProfessorAgenda uses FK_AnoLectivoTempoLectivo
            ' and M_Turma uses FK_TempoLectivoDTTempoAtende. A table added to this list needs its
            ' own column names checked rather than copied.
            AlteraIdsTemposLectivos("P_ProfessorSumario", "PK_ProfessorSumario", "FK_TempoLectivo")
            AlteraIdsTemposLectivos("P_SumariosNaoIntegrados", "PK_SumarioNaoIntegrado", "FK_TempoLectivo")
            AlteraIdsTemposLectivos("P_ProfessorAgenda", "PK_ProfessorAgenda", "FK_AnoLectivoTempoLectivo")
            AlteraIdsTemposLectivos("M_Turma", "PK_Turma", "FK_TempoLectivoDTTempoAtende")
            AlteraIdsTemposLectivos("P_SumarioApoio", "PK_SumarioApoio", "FK_TempoLectivo")
            AlteraIdsTemposLectivos("M_SumarioFaltaApoio", "PK_SumarioFaltaApoio", "FK_TempoLectivo")
            AlteraIdsTemposLectivos("M_MatriculaFalta", "PK_MatriculaFalta", "FK_TempoLectivo")
            AlteraIdsTemposLectivos("P_SumariosActividadesNaoLectivas", "PK_SumarioActividadeNaoLectiva", "FK_TempoLectivo")

            ' GravaVersao is reached only when all eight calls return without an exception. If the
            ' fourth call, on M_Turma, throws, the message is logged, the version is not saved,
            ' and the first three calls are not reversed here. The next run with the same version
            ' then passes the check at the top and repeats all eight calls.
            GravaVersao(versao)
        Catch ex As Exception
            ' The exception is swallowed after logging. Because this is a Sub, the caller cannot
            ' learn of the failure from a return value.
            EscreveLogErro(versao, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Calls CriaTabela for D_DisciplinaTurmaMISI and follows the same contract as the 2010-05-20
    ''' step: True on success, or the message logged as 2010.019 and False on any exception.
    ''' </summary>
    Private Function Actualiza_2010_06_16_10_08_00() As Boolean
        Try
            CriaTabela("D_DisciplinaTurmaMISI")

        Catch ex As Exception
            EscreveLogErro("2010.019", ex.Message)
            Return False
        End Try

        Return True
    End Function


#End Region


End Class
End Namespace
