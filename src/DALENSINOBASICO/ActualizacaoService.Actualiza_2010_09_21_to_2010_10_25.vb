Option Strict Off
Option Explicit On
Imports System.Data.Common
Imports System.Web
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core.Entities
Imports InovarMais.Core.Entities.Configuration
Imports InovarMais.Core.Entities.Candidatos
Imports InovarMais.Core.Entities.Matriculas
Imports InovarMais.Core.Entities.Avaliacoes
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Imports LorroTix.DALENSINOBASICO.Sql
Imports i9.Services
Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Creates subjects 145 to 147, then four curricula 107 to 110, each immediately followed by
    ''' its fifteen matrix rows, and returns True only when no call threw. The subjects come first,
    ''' so they are in place before positions 12 to 14 of every curriculum name them.
    ''' </summary>
    Private Function Actualiza_2010_9_21_17_10_00() As Boolean

        ' On any exception the rest of this step is skipped and False is returned. Subjects,
        ' curricula and matrix rows created before the failure remain.
        Try
            'ENSINO BASICO
            CriaNovasDisciplinas(145, "Correspondência Comercial e Arquivo", "C.C.A.", "CCA", 1)
            ' Each subject call passes an id, a full name, a dotted and an undotted abbreviation
            ' taken from the name's initials, and a final 1 that is the same for all three.
            CriaNovasDisciplinas(146, "Atendimento e Documentação", "A.D.", "AD", 1)
            ' 147 is the last new subject id here; the pottery step continues from 148.
            CriaNovasDisciplinas(147, "Rotinas de Contabilidade e Informática", "R.C.I.", "RCI", 1)
            ' The fourth argument, 107, is the curriculum id that the following matrix calls pass
            ' first, so each curriculum is created before its rows. The four variants 107 to 110
            ' share every other header argument and differ in the fifth, 14 to 17.
            CriaCurriculosCEFAntesVersao2010104("Práticas Administrativas", "Assistente Administrativo/a", 35, 107, 14, 523301, 0)
            ' The second argument numbers the rows 1 to 15 within a curriculum. Every variant puts
            ' the same subject at each position, except position 11.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            ' Positions 2 to 5 are the only rows passing 21 as the sixth argument in any
            ' curriculum of this step or the next; every other row passes 0.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            ' Position 6 keeps the area text of positions 1 to 5 but returns the sixth argument to
            ' 0.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            ' Positions 7 to 9 change the area text while the group stays Sociocultural; every row
            ' of one area repeats the same string, accents and commas included.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            ' Position 8 passes 30 in all four variants, the only row among positions 1 to 11
            ' whose value never changes between them.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            ' Positions 10 and 11 form the scientific block; its group text is written Cientifica
            ' without an accent, unlike Tecnológica and Prática below.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' The technological and work placement rows (300, 330, 255 and 210) are the same in
            ' all four office variants. Only the sociocultural and scientific rows vary.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 12, 145, "Tecnológica", "Tecnologias Específicas", 0, 300)
            ' Positions 12 to 14 name the three subjects created at the top of this method, in
            ' creation order.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 13, 146, "Tecnológica", "Tecnologias Específicas", 0, 330)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 14, 147, "Tecnológica", "Tecnologias Específicas", 0, 255)
            ' Position 15 uses subject 78 with 210 in every curriculum of this step and the next.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(107, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
            ' Curriculum 107 is complete here: its final arguments sum to 2565, that is 1470 from
            ' positions 1 to 11 and 1095 from positions 12 to 15.
            CriaCurriculosCEFAntesVersao2010104("Práticas Administrativas", "Assistente Administrativo/a", 35, 108, 15, 523301, 0)
            ' Curriculum 108 keeps every subject, text and sixth argument of 107 and changes only
            ' the values at positions 1 to 11.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            ' Positions 2 to 5 pass 45 here against 96 in 107, and position 1 passes 90 against
            ' 288.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 12, 145, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 13, 146, "Tecnológica", "Tecnologias Específicas", 0, 330)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 14, 147, "Tecnológica", "Tecnologias Específicas", 0, 255)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(108, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
            ' Curriculum 108 ends above with a total of 1665, that is 570 from positions 1 to 11
            ' plus the same 1095.
            CriaCurriculosCEFAntesVersao2010104("Práticas Administrativas", "Assistente Administrativo/a", 35, 109, 16, 523301, 0)
            ' In 109 positions 1 to 5 all pass 192, so position 1 no longer exceeds positions 2 to
            ' 5 as it does in 107 and 108.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Position 11 uses subject 68 here and in 110, where 107 and 108 use 66.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 11, 68, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 12, 145, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 13, 146, "Tecnológica", "Tecnologias Específicas", 0, 330)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 14, 147, "Tecnológica", "Tecnologias Específicas", 0, 255)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(109, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
            ' Curriculum 109 totals 2802 above, 1707 from positions 1 to 11 plus 1095, the highest
            ' of the four office variants.
            CriaCurriculosCEFAntesVersao2010104("Práticas Administrativas", "Assistente Administrativo/a", 35, 110, 17, 523301, 0)
            ' In 110 positions 1 to 5 all pass 45, and positions 6 to 11 pass no more than 45.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 11, 68, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 12, 145, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 13, 146, "Tecnológica", "Tecnologias Específicas", 0, 330)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 14, 147, "Tecnológica", "Tecnologias Específicas", 0, 255)
            ' Last row of curriculum 110, which totals 1488, 393 from positions 1 to 11 plus 1095,
            ' the lowest of the four office variants.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(110, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
            'ENSINO BASICO




        Catch ex As Exception
            ' Each step logs its own code with the exception message. The Boolean result carries
            ' no detail beyond success or failure.
            EscreveLogErro("2010.040", ex.Message)
            ' The exception is not rethrown, so the caller sees only False and the log entry
            ' carries the message.
            Return False
        End Try
        ' Reached only when every call inside the Try returned without throwing.
        Return True

    End Function

    ''' <summary>
    ''' Creates pottery subjects 148 to 150 and curricula 111 to 114 in the same order as the office
    ''' step: subjects first, then each curriculum followed by its fifteen rows, returning True only
    ''' when no call threw.
    ''' </summary>
    Private Function Actualiza_2010_09_23_18_25_00() As Boolean

        ' As in the previous step, a failure stops the remaining calls and keeps what was already
        ' created.
        Try
            'ENSINO BASICO

            CriaNovasDisciplinas(148, "Técnicas Simples de Olaria", "T.S.O.", "TSO", 1)
            ' Subjects 149 and 150 follow the same argument pattern as 148, abbreviations again
            ' taken from the name's initials.
            CriaNovasDisciplinas(149, "Peças de Olaria Tradicional", "P.O.T.", "POT", 1)
            CriaNovasDisciplinas(150, "Peças de Olaria Criativa", "P.O.C.", "POC", 1)

            ' Same layout as the office curricula, with ids 111 to 114 and fifth argument 14 to
            ' 17. Positions 1 to 11 and 15 repeat the values of 107 to 110 in that order.
            CriaCurriculosCEFAntesVersao2010104("Olaria", "Oleiro/o", 2, 111, 14, 215305, 0)
            ' Row 1 of 111 passes 288, the value position 1 of 107 uses, and the following ten
            ' rows copy 107 in the same way.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' The technological rows carry 195, 345 and 300 in every pottery variant, instead of
            ' the office values.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 12, 148, "Tecnológica", "Tecnologias Específicas", 0, 195)
            ' Positions 12 to 14 name subjects 148, 149 and 150 in creation order, as the office
            ' curricula do with 145 to 147.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 13, 149, "Tecnológica", "Tecnologias Específicas", 0, 345)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 14, 150, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(111, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
            ' Curriculum 111 totals 2520 above, 1470 from positions 1 to 11 plus 1050 from
            ' positions 12 to 15.
            CriaCurriculosCEFAntesVersao2010104("Olaria", "Oleiro/o", 2, 112, 15, 215305, 0)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Positions 12 to 14 add 840 here against 885 in the office curricula, so each pottery
            ' variant totals 45 less than its office counterpart; 112 gives 1620 against 1665 for
            ' 108.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 12, 148, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 13, 149, "Tecnológica", "Tecnologias Específicas", 0, 345)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 14, 150, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(112, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
            ' Curriculum 113 copies the values of 109 and totals 2757, that is 1707 plus 1050.
            CriaCurriculosCEFAntesVersao2010104("Olaria", "Oleiro/o", 2, 113, 16, 215305, 0)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            ' Position 10 passes 210 here and in 109, the largest value it takes in either step.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Position 11 uses subject 67 here and in 114, where 111 and 112 use 66.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 11, 67, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 12, 148, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 13, 149, "Tecnológica", "Tecnologias Específicas", 0, 345)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 14, 150, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(113, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
            ' Curriculum 114 copies the values of 110 and totals 1443, that is 393 plus 1050.
            CriaCurriculosCEFAntesVersao2010104("Olaria", "Oleiro/o", 2, 114, 17, 215305, 0)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 11, 67, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 12, 148, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 13, 149, "Tecnológica", "Tecnologias Específicas", 0, 345)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 14, 150, "Tecnológica", "Tecnologias Específicas", 0, 300)
            ' Last call of the step, so reaching the Return True below means all four pottery
            ' curricula received all fifteen rows.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(114, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
            'ENSINO BASICO

        Catch ex As Exception
            EscreveLogErro("2010.041", ex.Message)
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Aligns enrolment levels with class years in one UPDATE sent to the Basico connection. For
    ''' example, a row with Fk_Nivel 7 and Fk_AnoNaTurma 9 becomes level 9, while a row with level 5
    ''' and year 7 is left alone because its year is not above 8.
    ''' </summary>
    Private Function Actualiza_2010_10_01_00_00() As Boolean

        Try
            ' Only class years above 8 are aligned. Rows with a year of 8 or below, or with a NULL
            ' year or level, keep their level, because the comparisons are not true for NULL.
            ' Running it again changes nothing, since aligned rows no longer match the WHERE.
            Dim sSql As String = "UPDATE M_Matricula SET " +
                 "Fk_Nivel = Fk_AnoNaTurma " +
                 "WHERE Fk_Nivel <> Fk_AnoNaTurma " +
                 "AND Fk_AnoNaTurma > 8"
            ' The result of ExecuteSQL is not read, so the step reports True whether or not any
            ' row matched.
            ExecuteSQL(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSql, 0)
        Catch ex As Exception
            EscreveLogErro("2010.043", ex.Message)
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Requests one column, MostraDisciplinaNaPauta, on C_MatrizCurricular, with the column type
    ''' given as the text BIT NULL.
    ''' </summary>
    Private Function Actualiza_2010_10_11_11_50_00() As Boolean

        Try
            'DISCIPLINA DO ARI NAS PAUTAS
            CriaCampo("MostraDisciplinaNaPauta", "C_MatrizCurricular", "BIT NULL")
            'DISCIPLINA DO ARI NAS PAUTAS
        Catch ex As Exception
            EscreveLogErro("2010.044", ex.Message)
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Requests two columns on D_Configuracao, OrdenarPautasAlfabeticamente then MostraCFNasPautas,
    ''' both typed as the text BIT NULL.
    ''' </summary>
    Private Function Actualiza_2010_10_14_16_20_00() As Boolean

        Try
            'PAUTAS
            CriaCampo("OrdenarPautasAlfabeticamente", "D_Configuracao", "BIT NULL")
            ' Runs only after the first request returned; if this one throws, the first column
            ' request has already been made and the step logs 2010.045.
            CriaCampo("MostraCFNasPautas", "D_Configuracao", "BIT NULL")
            'PAUTAS
        Catch ex As Exception
            EscreveLogErro("2010.045", ex.Message)
            Return False
        End Try
        Return True

    End Function


    ''' <summary>
    ''' Reattaches absence rows in M_MatriculaFalta to enrolment lines: one SELECT finds lines whose
    ''' curricular matrix offers the absence's subject, a loop drops two subject and group
    ''' combinations, and the remaining rows become UPDATE statements sent in batches over the
    ''' Basico connection.
    ''' </summary>
    Private Function Actualiza_2010_10_25_11_08_00() As Boolean

        ' Everything from the version read onward is inside the Try, so a failure reading the
        ' version is also logged as 2010.047 and returns False.
        Try
            ' Databases already at version 2010047 skip the relink entirely and report success.
            ' The same number, written as 2010.047, is the code this step logs on failure.
            If DaVersaoBD() >= 2010047 Then
                ' Returning here, before the SELECT, means an up-to-date database is neither read
                ' nor written by this step.
                Return True
            End If
            ' Pairs each absence with every enrolment line of the same enrolment whose curricular
            ' matrix carries the absence's subject. Only pairs where the absence points at a
            ' different line are kept. DISTINCT leaves one row per line, subject and enrolment,
            ' however many absence rows share them.
            Dim sSQL As String = "SELECT DISTINCT PK_LinhaMatricula, M_MatriculaFalta.FK_Disciplina, M_MatriculaFalta.FK_Matricula, FK_GrupoOpcaoDisciplinar " +
                "FROM M_LinhaMatricula " +
                "INNER JOIN M_OfertaTurno ON M_LinhaMatricula.FK_OfertaTurno = M_OfertaTurno.PK_OfertaTurno " +
                "INNER JOIN M_OfertaCurricular ON M_OfertaTurno.FK_OfertaCurricular = M_OfertaCurricular.PK_OfertaCurricular " +
                "INNER JOIN C_MatrizCurricular ON M_OfertaCurricular.FK_MatrizCurricular = C_MatrizCurricular.PK_MatrizCurricular " +
                "INNER JOIN M_MatriculaFalta ON M_LinhaMatricula.FK_Matricula = M_MatriculaFalta.FK_Matricula " +
                                            "AND C_MatrizCurricular.FK_Disciplina = M_MatriculaFalta.FK_Disciplina " +
                "WHERE M_MatriculaFalta.FK_LinhaMatricula <> M_LinhaMatricula.PK_LinhaMatricula"

            ' The join path runs from the line through M_OfertaTurno and M_OfertaCurricular to
            ' C_MatrizCurricular, whose subject is compared with the absence's. Only the first
            ' table of the returned DataSet is used, and the whole result is in memory before any
            ' UPDATE runs, so the updates do not change which rows the loop visits.
            Dim dt As DataTable = GetDataSet(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSQL).Tables(0)
            ' i counts statements appended since the last send, not rows read, because skipped
            ' rows leave the loop before the increment.
            Dim i As Integer = 0
            ' sSQL is reused: the SELECT text has already been sent, so it is cleared here to
            ' collect UPDATE statements.
            sSQL = String.Empty
            For Each row As DataRow In dt.Rows
                ' FK_Matricula and FK_Disciplina come from M_MatriculaFalta and took part in
                ' equality joins, so they are not NULL in the result; Option Strict Off lets the
                ' object convert to Integer on assignment.
                Dim Fk_Matricula As Integer = row("FK_Matricula")
                Dim Fk_Disciplina As Integer = row("FK_Disciplina")
                ' A NULL group is read as 0, which matches neither exception below, so that row
                ' is rewritten.
                Dim Fk_GrupoOpcaoDiciplinar As Integer = If(IsDBNull(row("FK_GrupoOpcaoDisciplinar")), 0, CInt(row("FK_GrupoOpcaoDisciplinar")))
                ' Subject 13 under group 24 and subject 14 under group 22 keep their current link.
                ' Every other pair is rewritten.
                Select Case Fk_Disciplina
                    ' Only subjects 13 and 14 have exceptions; any other subject passes through
                    ' the Select Case and is rewritten whatever its group.
                    Case 13
                        ' For example, subject 13 with group 24 is skipped, but subject 13 with
                        ' group 22 is rewritten, since 22 is exempt only for subject 14.
                        If Fk_GrupoOpcaoDiciplinar = 24 Then
                            ' A skip only drops this row's statement: another row for the same
                            ' enrolment and subject, on a line with a different group, still moves
                            ' all of that pair's absences.
                            Continue For
                        End If
                    Case 14
                        If Fk_GrupoOpcaoDiciplinar = 22 Then
                            Continue For
                        End If
                End Select

                ' The WHERE has no line condition, so every absence of this enrolment and subject
                ' moves to this line. When an enrolment has several matching lines for one
                ' subject, each gives its own row, and the statement that runs last decides the
                ' link.
                sSQL &= "UPDATE M_MatriculaFalta SET " +
                "FK_LinhaMatricula = " & CInt(row("PK_LinhaMatricula")) & ", " +
                "ModifiedOn = GETDATE() " +
                "WHERE FK_Disciplina = " & Fk_Disciplina & " " +
                "AND FK_Matricula = " & Fk_Matricula & "; "

                ' Statements build up and run together. The check comes after appending and before
                ' the increment, so the first batch sends 51 statements and each later one sends
                ' 50. For example, 120 rows run as 51, then 50, then 19 after the loop.
                If i = 50 Then
                    If sSQL <> "" Then
                        ' Each batch is one call carrying many statements separated by semicolons.
                        ' If a batch throws, the loop ends in the Catch, and batches already sent
                        ' are not resent or undone by this method.
                        ExecuteSQL(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSQL, 6000)
                    End If
                    ' Both resets happen together, so the next appended statement opens a new
                    ' batch.
                    sSQL = ""
                    i = 0
                End If
                i += 1
            Next
            ' Sends the leftover statements that did not fill a batch. With no rows nothing is
            ' executed and the step still returns True.
            If sSQL <> "" Then
                ExecuteSQL(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sSQL, 6000)
            End If
        Catch ex As Exception
            EscreveLogErro("2010.047", ex.Message)
            Return False
        End Try

        ' Reached after the loop and the leftover send completed; the version check returns True
        ' earlier on its own path.
        Return True

    End Function

End Class
End Namespace
