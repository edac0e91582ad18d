' Applies a run of database updates, each a private Boolean function of the partial
' ActualizacaoService class, working on the connection named by
' ConnString.SubsonicProviderHelpers.Basico. Each function wraps its steps in one Try: it returns
' True when every step completes, and on the first exception it stops, hands a per-function code
' and the exception message to EscreveLogErro, and returns False. The steps either call the
' class's helpers (CriaNovasDisciplinas, CriaCurriculosCEFAntesDaVersao2010039,
' CriaMatrizEDistribuicaoCurricularAntesVersao2010104, CriaCampo, AlteraNomeCampoNaTabela,
' AlterarTamanhoCampoNaTabela) or build T-SQL text and pass it to ExecuteSQL or GetDataSet.
' Several updates build on earlier ones: discipline ids created in the first update are referenced
' by the matrix rows it then inserts, and a later update rewrites the discipline 11 rows those
' matrices contain.
Imports LorroTix.SubSonicHelper
Imports System.Data

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Actualizações"
    ''' <summary>
    ''' Adds seven disciplines and eight curricula with their matrix rows. Any exception stops at
    ''' the failing call. Calls that completed before the failure stay in effect, because this
    ''' method opens no transaction of its own. It then logs 2010.031 and returns False.
    ''' </summary>
    Private Function Actualiza_2010_8_31_11_34_00() As Boolean
        Try
            ' Ids 138 to 141 are the four disciplines referenced as the third argument of rows 12
            ' to 15 in the automotive matrices 99 to 102. They are created before those rows,
            ' inside the same Try. If one of these calls throws, no matrix row is attempted.
            CriaNovasDisciplinas(138, "Verificação, Diagnóstico e Reparação de Sistemas de Travagem, Direcção, Suspensão e rodas", "V.D.R.S.T.D.S.R.", "VDRSTDSR", 1)
            CriaNovasDisciplinas(139, "Verificação, Diagnóstico e Reparação de Sistemas de Transmissão e Motores", "V.D.R.S.T.M.", "VDRSTM", 1)
            CriaNovasDisciplinas(140, "Electricidade/Electrónica, Verificação e Diagnóstico de Sistemas de Carga e Arranque", "E.V.D.S.C.A.", "EVDSCA", 1)
            CriaNovasDisciplinas(141, "Verificação, Diagnóstico e Reparação de Sistemas de Ignição, Alimentação, Sobrealimentação e Antipoluição", "V.D.R.S.I.A.S.A.", "VDRSIASA", 1)
            ' Ids 142 to 144 serve the pastry matrices 103 to 106. They appear there as rows 12 to
            ' 14, so those matrices have three technological rows and end at row 15 instead of 16.
            CriaNovasDisciplinas(142, "Organização do Serviço e Elaboração de Produtos de Pastelaria e Panificação", "O.S.E.P.P.P.", "OSEPPP", 1)
            CriaNovasDisciplinas(143, "Elaboração de Produtos de Pastelaria e Panificação", "E.P.P.P.", "EPPP", 1)
            CriaNovasDisciplinas(144, "Pastelaria Decorativa e Pães Especiais", "P.D.P.E.", "PDPE", 1)

            ' Curriculum arguments in order: name, profession label, 15, matrix id 99, 14, 525305.
            ' The automotive block repeats this call four times. Only the fourth argument (99 to
            ' 102) and the fifth argument (14 to 17) change between the four calls.
            CriaCurriculosCEFAntesDaVersao2010039("Mecânica de Automóveis Ligeiros", "Mecânico/a de Automóveis Ligeiros", 15, 99, 14, 525305)
            ' Each row passes the matrix id, a row position counting from 1, the discipline id, a
            ' component label, an area label, a value of 21 or 0, and a final amount. Position 1
            ' here carries 288 with a 0 in the sixth argument.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            ' Only positions 2 to 5 (disciplines 13 to 16) pass 21 as the sixth argument, in all
            ' eight matrices. Every other row passes 0.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            ' The sociocultural and scientific rows differ in their final amounts across matrices
            ' 99 to 102; for example, position 1 is 288, 90, 192 and 45. Positions 12 to 16 repeat
            ' the same values in all four matrices.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            ' Here and in matrix 100, position 11 uses discipline 66. Matrices 101 and 102 use
            ' discipline 11 at the same position, which matters for the later update that rewrites
            ' discipline 11.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' Technological rows carry 255, 180, 165 and 255, which add up to 855 per automotive
            ' matrix. With the 210 of the practical row, positions 12 to 16 add up to 1065 in each
            ' of the four matrices.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 12, 138, "Tecnológica", "Tecnologias Específicas", 0, 255)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 13, 139, "Tecnológica", "Tecnologias Específicas", 0, 180)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 14, 140, "Tecnológica", "Tecnologias Específicas", 0, 165)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 15, 141, "Tecnológica", "Tecnologias Específicas", 0, 255)
            ' The practical row points at discipline 78 with 210. It closes every matrix in this
            ' method, as position 16 for the automotive ones and position 15 for the pastry ones.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(99, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Second automotive curriculum: matrix 100, fifth argument 15. Its sociocultural and
            ' scientific final amounts are mostly 45 or 90, against 96 to 288 in matrix 99.
            CriaCurriculosCEFAntesDaVersao2010039("Mecânica de Automóveis Ligeiros", "Mecânico/a de Automóveis Ligeiros", 15, 100, 15, 525305)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 12, 138, "Tecnológica", "Tecnologias Específicas", 0, 255)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 13, 139, "Tecnológica", "Tecnologias Específicas", 0, 180)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 14, 140, "Tecnológica", "Tecnologias Específicas", 0, 165)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 15, 141, "Tecnológica", "Tecnologias Específicas", 0, 255)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(100, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Third automotive curriculum: matrix 101, fifth argument 16.
            CriaCurriculosCEFAntesDaVersao2010039("Mecânica de Automóveis Ligeiros", "Mecânico/a de Automóveis Ligeiros", 15, 101, 16, 525305)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Discipline 11 sits at position 11 here and in matrix 102. The internal-code 101 and
            ' 102 update further down selects exactly such rows and repoints them to discipline
            ' 32.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 11, 11, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 12, 138, "Tecnológica", "Tecnologias Específicas", 0, 255)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 13, 139, "Tecnológica", "Tecnologias Específicas", 0, 180)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 14, 140, "Tecnológica", "Tecnologias Específicas", 0, 165)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 15, 141, "Tecnológica", "Tecnologias Específicas", 0, 255)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(101, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Fourth automotive curriculum: matrix 102, fifth argument 17. Several of its
            ' sociocultural and scientific rows carry 21 or 30 as the final amount.
            CriaCurriculosCEFAntesDaVersao2010039("Mecânica de Automóveis Ligeiros", "Mecânico/a de Automóveis Ligeiros", 15, 102, 17, 525305)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 11, 11, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 12, 138, "Tecnológica", "Tecnologias Específicas", 0, 255)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 13, 139, "Tecnológica", "Tecnologias Específicas", 0, 180)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 14, 140, "Tecnológica", "Tecnologias Específicas", 0, 165)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 15, 141, "Tecnológica", "Tecnologias Específicas", 0, 255)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(102, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Pastry curricula follow the same pattern with 16 as the third argument and 541301 as
            ' the last. The matrix ids run 103 to 106 and the fifth argument runs 14 to 17.
            CriaCurriculosCEFAntesDaVersao2010039("Pastelaria/Panificação", "Pasteleiro/a / Padeiro/a", 16, 103, 14, 541301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' Pastry technological rows carry 350, 225 and 275, which add up to 850. With the
            ' practical 210, positions 12 to 15 add up to 1060 in each of matrices 103 to 106.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 12, 142, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 13, 143, "Tecnológica", "Tecnologias Específicas", 0, 225)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 14, 144, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(103, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            CriaCurriculosCEFAntesDaVersao2010039("Pastelaria/Panificação", "Pasteleiro/a / Padeiro/a", 16, 104, 15, 541301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 12, 142, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 13, 143, "Tecnológica", "Tecnologias Específicas", 0, 225)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 14, 144, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(104, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            CriaCurriculosCEFAntesDaVersao2010039("Pastelaria/Panificação", "Pasteleiro/a / Padeiro/a", 16, 105, 16, 541301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Matrices 105 and 106 use discipline 31 at position 11. Matrices 103 and 104 use 66
            ' there.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 12, 142, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 13, 143, "Tecnológica", "Tecnologias Específicas", 0, 225)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 14, 144, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(105, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            CriaCurriculosCEFAntesDaVersao2010039("Pastelaria/Panificação", "Pasteleiro/a / Padeiro/a", 16, 106, 17, 541301)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 12, 142, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 13, 143, "Tecnológica", "Tecnologias Específicas", 0, 225)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 14, 144, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(106, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

        Catch ex As Exception
            ' The code passed to EscreveLogErro identifies which update failed. Each method in
            ' this file passes its own code.
            EscreveLogErro("2010.031", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds links in D_AvaliacaoQualitativaNivelEnsino for every pair of assessment table 1 to 5
    ''' and teaching level 14 to 17. The level values are the same numbers passed as the fifth
    ''' curriculum argument in the previous update.
    ''' </summary>
    Private Function Actualiza_2010_9_1_17_16_00() As Boolean
        Try
            Dim Comando As String = ""

            ' The value is wrapped in single quotes so it lands in the SQL text as a string
            ' literal. It fills both CreatedBy and ModifiedBy.
            Dim user As String = "'INOVAR-TRUNCATURA'"
            ' Kept unquoted so GETDATE() is evaluated by SQL Server when the batch runs, giving
            ' CreatedOn and ModifiedOn the server time.
            Dim dataAtual As String = "GETDATE()"
            ' The nested loops produce 4 × 5 = 20 statement pairs in a single string. For example,
            ' curso 14 with tabelaAvaliacao 1 yields a check and insert for the pair (1, 14).
            ' Because both loops always run, Comando is never empty.
            For curso As Integer = 14 To 17
                For tabelaAvaliacao As Integer = 1 To 5
                    ' The IF NOT EXISTS guard makes each insert conditional on that pair being
                    ' absent. Running the update again adds no duplicate rows, and pairs that
                    ' already exist are left untouched.
                    Comando += "IF NOT EXISTS(SELECT * FROM D_AvaliacaoQualitativaNivelEnsino WHERE FK_TabelaAvaliacaoQuantitativaQualitativa = " & tabelaAvaliacao & " AND FK_NivelEnsino = " & curso & ") "
                    ' Each INSERT ends with a semicolon so the next IF starts a separate statement
                    ' in the batch.
                    Comando += "INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_TabelaAvaliacaoQuantitativaQualitativa, FK_NivelEnsino, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & tabelaAvaliacao & ", " & curso & ", " & dataAtual & ", " & user & ", " & dataAtual & ", " & user & "); "
                Next
            Next

            ' The whole batch of 20 guarded inserts goes to the server in one ExecuteSQL call. An
            ' exception from it is caught below and logged as 2010.032.
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, Comando, 0)
        Catch ex As Exception
            EscreveLogErro("2010.032", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds one flag column to D_Configuracao. A failure is logged as 2010.033.
    ''' </summary>
    Private Function Actualiza_2010_9_3_11_00_00() As Boolean
        Try
            ' Arguments are column name, table, then the full SQL type clause. Declaring it NULL
            ' lets existing rows take the new column without a default value.
            CriaCampo("RestringeDatasSumario", "D_Configuracao", "BIT NULL")
        Catch ex As Exception
            EscreveLogErro("2010.033", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds a text column to D_Configuracao. A failure is logged as 2010.034.
    ''' </summary>
    Private Function Actualiza_2010_9_8_12_15_00() As Boolean
        Try
            ' A nullable VARCHAR(255), so existing configuration rows hold NULL until a value is
            ' written.
            CriaCampo("Sige3WebServiceURL", "D_Configuracao", "VARCHAR(255) NULL")
        Catch ex As Exception
            EscreveLogErro("2010.034", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Renames two M_Matricula columns and then adds a new one. A failure at any step skips the
    ''' rest and logs 2010.035.
    ''' </summary>
    Private Function Actualiza_2010_9_13_17_40_00() As Boolean
        Try
            ' Arguments are table, current name and new name. After this runs, queries and
            ' mappings must use FK_SituacaoDaMatricula instead of FK_SituacaoMatricula.
            AlteraNomeCampoNaTabela("M_Matricula", "FK_SituacaoMatricula", "FK_SituacaoDaMatricula")
            ' Same for the situation date column. If the first rename threw, this line is never
            ' reached.
            AlteraNomeCampoNaTabela("M_Matricula", "DataSituacao", "DataSituacaoDaMatricula")

            ' New nullable flag on M_Matricula; existing enrolments hold NULL.
            CriaCampo("CurriculoAlternativo", "M_Matricula", "BIT NULL")
        Catch ex As Exception
            EscreveLogErro("2010.035", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Redefines Grupo in two tables with the same definition. A failure is logged as 2010.036.
    ''' </summary>
    Private Function Actualiza_2010_9_14_14_50_00() As Boolean
        Try
            ' The third argument is the full column definition, including nullability, not just a
            ' length.
            AlterarTamanhoCampoNaTabela("M_AlunoEmApoio", "Grupo", "VARCHAR(20) NULL")
            ' Gets the same VARCHAR(20) NULL definition as M_AlunoEmApoio.Grupo, so the two Grupo
            ' columns hold values of the same length.
            AlterarTamanhoCampoNaTabela("P_SumarioApoio", "Grupo", "VARCHAR(20) NULL")
        Catch ex As Exception
            EscreveLogErro("2010.036", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Repoints matrix rows from discipline 11 to discipline 32, but only for courses whose
    ''' Codigo_Interno is 101 or 102.
    ''' </summary>
    Private Function Actualiza_2010_9_14_18_20_00() As Boolean
        Try
            ' When GravaVersao returns False, the method returns True at once and no rows are
            ' changed. Callers then see the step as successful. Only this method in the file calls
            ' GravaVersao.
            If Not GravaVersao("2010.037") Then Return True

            ' The join limits the change to matrix rows whose course has internal code 101 or 102.
            ' Discipline 11 rows of other courses stay as they are.
            Dim comando As String = "SELECT PK_MatrizCurricular FROM C_Curso INNER JOIN C_MatrizCurricular ON C_Curso.PK_Curso = C_MatrizCurricular.FK_Curso WHERE (C_MatrizCurricular.FK_Disciplina = 11) AND (C_Curso.Codigo_Interno IN (101, 102))"

            ' Only the first table of the returned DataSet is read. The query returns a single
            ' column, PK_MatrizCurricular.
            Dim dataAux As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, comando).Tables(0)

            ' The variable is reused: it held the SELECT and now accumulates the UPDATE batch.
            comando = ""

            ' One UPDATE is appended per selected key. For example, two matching rows produce two
            ' statements separated by semicolons. With no matching rows, comando stays an empty
            ' string and is still passed to ExecuteSQL.
            For Each l As DataRow In dataAux.Rows
                ' CInt turns the key into an integer before it is concatenated, so only digits
                ' enter the SQL text.
                comando += "UPDATE C_MatrizCurricular SET FK_Disciplina = 32 WHERE PK_MatrizCurricular = " & CInt(l("PK_MatrizCurricular")) & "; "
            Next

            ' All collected updates run as one batch. An exception is logged as 2010.037, the same
            ' code passed to GravaVersao above.
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, comando, 0)
        Catch ex As Exception
            EscreveLogErro("2010.037", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Repoints discipline 24 to 36 in course 3 and then adds two flag columns to C_Curso. A
    ''' failure is logged as 2010.039.
    ''' </summary>
    Private Function Actualiza_2010_9_20_12_00_00() As Boolean
        Try
            ' The WHERE clause touches only rows of course 3 that still reference discipline 24.
            ' After a first run none remain, so running it again changes nothing.
            Dim comando As String = "UPDATE C_MatrizCurricular SET FK_Disciplina = 36 WHERE FK_Disciplina = 24 AND FK_Curso = 3"

            ' This runs before the CriaCampo calls. If it throws, the two columns are not added.
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, comando, 0)

            ' Both new C_Curso columns are nullable BIT, so existing courses hold NULL for them.
            CriaCampo("Desactivado", "C_Curso", "BIT NULL")
            CriaCampo("CurriculoAcores", "C_Curso", "BIT NULL")
        Catch ex As Exception
            EscreveLogErro("2010.039", ex.Message)
            Return False
        End Try

        Return True
    End Function

#End Region

End Class
End Namespace
