' Applies five dated updates to the Basico database, each as a private Boolean function of the
' partial ActualizacaoService class. Each function runs its steps in order inside one Try block:
' it adds columns or a table, calls CriaNovasDisciplinas with explicit ids, creates curricula
' through CriaCurriculosCEF and, only when that call returns True, adds the curriculum's matrix
' rows through CriaMatrizEDistribuicaoCurricular. New discipline ids are passed to
' CriaNovasDisciplinas before any matrix row uses them. Added columns are created before the SQL
' that reads or writes them. Any exception is logged under a per-function code and makes the
' function return False; otherwise it returns True.
Imports System.Data.Common

Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataProviders

Imports Inovar.MEB.BLL.Enumerados
Imports Inovar.MEB.BLL
Imports Inovar.MEB.BLL.Avaliacoes.BLL
Imports Inovar.MEB.BLL.Avaliacoes
Imports Inovar.MEB.BLL.EB.Enumerados
Imports Inovar.MEB.BLL.EB
Imports Inovar.MEB.Utils
Imports Inovar.MEB.DAL
Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Adds the MaximoFaltas column, calls MigraApoios, creates disciplines 367 to 369 and builds
    ''' four curricula (ids 261 to 264) that share the same three technological disciplines. It then
    ''' adds the ComplementoCurricular column and fills its NULLs. Steps run strictly in sequence.
    ''' Nothing in this method undoes steps that finished before an exception.
    ''' </summary>
    Private Function Actualiza_2011_09_19_12_30_00() As Boolean
        Try

            ' The arguments are the column name, the table and the SQL type text. Nothing later in
            ' this method reads MaximoFaltas. Its position only matters on failure: if this call
            ' throws, every step below is skipped.
            CriaCampo("MaximoFaltas", "M_OfertaCurricular", "FLOAT")

            ' Takes no arguments and its result is not checked. Only an exception from it stops
            ' the method, by jumping to the Catch.
            MigraApoios()

            ' The ids are passed explicitly rather than generated. The Tecnológica rows of all
            ' four curricula below reference exactly 367, 368 and 369, so these three calls must
            ' stay ahead of the curriculum blocks.
            CriaNovasDisciplinas(367, "Desenho de Peças e Conjuntos Simples/Trabalhos Oficiais de Bancada - Serralharia", "D.P.C.S.T.O.B.S.", "DPCSTOBS", 1)
            CriaNovasDisciplinas(368, "Desenho de Peças e Conjuntos Complexos", "D.P.C.C.", "DPCC", 1)
            CriaNovasDisciplinas(369, "Desenho Assistido por Computador (CAD)", "D.A.C.", "DAC", 1)

            ' The four CriaCurriculosCEF calls differ only in the curriculum id (261 to 264) and
            ' the fifth argument (14 to 17). When a call returns False, its matrix rows are
            ' skipped and the method moves on to the next curriculum, still returning True at the
            ' end.
            If CriaCurriculosCEF("Desenho de Construções Mecânicas", "Desenhador/a de Construções Mecânicas", 11, 261, 14, 521302, 1, 0) Then

                ' A new list is declared inside each If and passed to every matrix call of that
                ' curriculum. Whatever those calls put in it stays within one curriculum. The
                ' shown code never reads it afterwards.
                Dim sumario As New List(Of Double)

                ' The last numeric arguments for curriculum 261 add up per area as follows.
                ' Línguas, Cultura e Comunicação gives 288 + 4×96 + 96 = 768. Cidadania e
                ' Sociedade gives 192 + 30 + 192 = 414. Ciências Aplicadas gives 190 + 98 = 288.
                ' Tecnologias Específicas gives 360 + 360 + 210 = 930.
                CriaMatrizEDistribuicaoCurricular(261, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, sumario)
                ' Discipline ids 13 to 16 are the only ones that receive 21 in the third argument,
                ' in every curriculum of this file. All other rows pass 0.
                CriaMatrizEDistribuicaoCurricular(261, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(261, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(261, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(261, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(261, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)

                CriaMatrizEDistribuicaoCurricular(261, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(261, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(261, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, sumario)

                ' The component text is passed verbatim: "Cientifica" without an accent,
                ' "Tecnológica" with one. The same spellings appear in every block, so a new row
                ' should copy them to match its siblings.
                CriaMatrizEDistribuicaoCurricular(261, 65, 0, "Cientifica", "Ciências Aplicadas", 190, sumario)
                CriaMatrizEDistribuicaoCurricular(261, 66, 0, "Cientifica", "Ciências Aplicadas", 98, sumario)

                CriaMatrizEDistribuicaoCurricular(261, 367, 0, "Tecnológica", "Tecnologias Específicas", 360, sumario)
                CriaMatrizEDistribuicaoCurricular(261, 368, 0, "Tecnológica", "Tecnologias Específicas", 360, sumario)
                CriaMatrizEDistribuicaoCurricular(261, 369, 0, "Tecnológica", "Tecnologias Específicas", 210, sumario)
            End If

            If CriaCurriculosCEF("Desenho de Construções Mecânicas", "Desenhador/a de Construções Mecânicas", 11, 262, 15, 521302, 1, 0) Then

                Dim sumario As New List(Of Double)

                ' Curriculum 262 uses the same disciplines as 261 with smaller values. Línguas
                ' sums to 90 + 4×45 + 45 = 315, Cidadania to 90 + 30 + 45 = 165, and Ciências
                ' Aplicadas to 45 + 45 = 90.
                CriaMatrizEDistribuicaoCurricular(262, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)

                CriaMatrizEDistribuicaoCurricular(262, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, sumario)

                CriaMatrizEDistribuicaoCurricular(262, 65, 0, "Cientifica", "Ciências Aplicadas", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 66, 0, "Cientifica", "Ciências Aplicadas", 45, sumario)

                ' The three Tecnológica rows carry 360, 360 and 210 in all four curricula,
                ' totalling 930 each time. Only the sociocultural and scientific values change
                ' between 261 and 264.
                CriaMatrizEDistribuicaoCurricular(262, 367, 0, "Tecnológica", "Tecnologias Específicas", 360, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 368, 0, "Tecnológica", "Tecnologias Específicas", 360, sumario)
                CriaMatrizEDistribuicaoCurricular(262, 369, 0, "Tecnológica", "Tecnologias Específicas", 210, sumario)
            End If

            If CriaCurriculosCEF("Desenho de Construções Mecânicas", "Desenhador/a de Construções Mecânicas", 11, 263, 16, 521302, 1, 0) Then

                Dim sumario As New List(Of Double)

                CriaMatrizEDistribuicaoCurricular(263, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(263, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(263, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(263, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(263, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(263, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)

                CriaMatrizEDistribuicaoCurricular(263, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(263, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(263, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, sumario)

                CriaMatrizEDistribuicaoCurricular(263, 65, 0, "Cientifica", "Ciências Aplicadas", 210, sumario)
                ' Curricula 263 and 264 pass discipline 32 where 261 and 262 pass 66. The area
                ' strings stay the same.
                CriaMatrizEDistribuicaoCurricular(263, 32, 0, "Cientifica", "Ciências Aplicadas", 123, sumario)

                CriaMatrizEDistribuicaoCurricular(263, 367, 0, "Tecnológica", "Tecnologias Específicas", 360, sumario)
                CriaMatrizEDistribuicaoCurricular(263, 368, 0, "Tecnológica", "Tecnologias Específicas", 360, sumario)
                CriaMatrizEDistribuicaoCurricular(263, 369, 0, "Tecnológica", "Tecnologias Específicas", 210, sumario)
            End If

            If CriaCurriculosCEF("Desenho de Construções Mecânicas", "Desenhador/a de Construções Mecânicas", 11, 264, 17, 521302, 1, 0) Then

                Dim sumario As New List(Of Double)

                ' Curriculum 264 has the smallest sociocultural values of the four. Línguas sums
                ' to 5×45 + 21 = 246 and Cidadania to 21 + 30 + 30 = 81.
                CriaMatrizEDistribuicaoCurricular(264, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, sumario)

                CriaMatrizEDistribuicaoCurricular(264, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)

                CriaMatrizEDistribuicaoCurricular(264, 65, 0, "Cientifica", "Ciências Aplicadas", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 32, 0, "Cientifica", "Ciências Aplicadas", 21, sumario)

                CriaMatrizEDistribuicaoCurricular(264, 367, 0, "Tecnológica", "Tecnologias Específicas", 360, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 368, 0, "Tecnológica", "Tecnologias Específicas", 360, sumario)
                CriaMatrizEDistribuicaoCurricular(264, 369, 0, "Tecnológica", "Tecnologias Específicas", 210, sumario)
            End If

            ' Added only after all matrix rows are created. The UPDATE on the next line names this
            ' column, so it must exist before that statement runs.
            CriaCampo("ComplementoCurricular", "C_MatrizCurricular", "BIT")

            ' Only rows whose ComplementoCurricular is still NULL are set to 0, so rows already
            ' holding 0 or 1 keep their value. Running the statement again changes nothing once
            ' the NULLs are filled. For example, a row with NULL becomes 0, while a row with 1
            ' stays 1.
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "UPDATE C_MatrizCurricular SET ComplementoCurricular = 0 WHERE ComplementoCurricular IS NULL", 0)

        Catch ex As Exception
            ' Each function in this file logs under its own code, 2010.117 to 2010.121 in order.
            ' Only ex.Message is passed, not the exception itself.
            EscreveLogErro("2010.117", ex.Message)
            ' Returning from inside Catch skips the Return True below. Steps that ran before the
            ' exception are not reversed here.
            Return False
        End Try

        ' Reached only when no step threw. A False from any CriaCurriculosCEF call does not change
        ' this result.
        Return True
    End Function

    ''' <summary>
    ''' Repeats the ComplementoCurricular column step and its NULL fill from the previous function,
    ''' then calls CriaTabela for M_LinhaCompCurricular. The UPDATE touches only NULL rows, so rows
    ''' already set by the earlier function keep their values.
    ''' </summary>
    Private Function Actualiza_2011_09_20_19_31_00() As Boolean
        Try

            CriaCampo("ComplementoCurricular", "C_MatrizCurricular", "BIT")

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "UPDATE C_MatrizCurricular SET ComplementoCurricular = 0 WHERE ComplementoCurricular IS NULL", 0)

            ' Runs only after the column and its UPDATE succeed. An exception in either skips
            ' table creation and yields False.
            CriaTabela("M_LinhaCompCurricular")

        Catch ex As Exception
            EscreveLogErro("2010.118", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds SumarioAulasConjuntas to P_ProfessorSumarioBlocos, then deletes the rows that have no
    ''' FK_ProfessorSumario and no value in the new column.
    ''' </summary>
    Private Function Actualiza_2011_09_27_11_40_00() As Boolean
        Try

            ' The DELETE below filters on this column, so it has to be added first. Otherwise the
            ' statement would refer to a column that does not exist.
            CriaCampo("SumarioAulasConjuntas", "P_ProfessorSumarioBlocos", "VARCHAR(50)")

            ' Both conditions must hold. A row with FK 0 and SumarioAulasConjuntas NULL or '' is
            ' removed. A row with FK 0 and a non-empty value is kept, and so is a row with FK 5
            ' and NULL. Since the column has just been added, rows that existed before it are NULL
            ' unless CriaCampo set a value for them.
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "DELETE FROM P_ProfessorSumarioBlocos WHERE FK_ProfessorSumario = 0 AND (SumarioAulasConjuntas = '' OR SumarioAulasConjuntas IS NULL)", 0)

        Catch ex As Exception
            EscreveLogErro("2010.119", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Creates disciplines 370 to 374 and three curricula (ids 265, 266 and 267) that share four
    ''' technological disciplines, 370 to 373. Discipline 374 is used only by curriculum 267.
    ''' </summary>
    Private Function Actualiza_2011_09_30_09_20_00() As Boolean
        Try

            ' Ids 370 to 374 must exist before the blocks below reference them. The last argument
            ' is 1 for each, as in the other functions.
            CriaNovasDisciplinas(370, "Técnicas de Organização Administrativa", "T.O.A.", "TOA", 1)
            CriaNovasDisciplinas(371, "Técnicas Documentais e Aplicações de Gestão Integrada", "T.D.A.G.I.", "TDAGI", 1)
            CriaNovasDisciplinas(372, "Documentação Comercial", "D.C.", "DC", 1)
            CriaNovasDisciplinas(373, "Rotinas de Gestão de Recursos Humanos e Contabilidade", "R.G.R.H.", "RGRH", 1)
            CriaNovasDisciplinas(374, "Psicologia e Sociologia", "P.S.", "PS", 1)

            ' The curriculum ids rise from 265 to 267, but the fifth argument goes 24, 25, 23, so
            ' the two values do not move together.
            If CriaCurriculosCEF("Técnicas Administrativas", "Técnico/a Administrativo/a", 35, 265, 24, 346302, 2, 0) Then

                Dim sumario As New List(Of Double)

                ' Curriculum 265 has no rows for disciplines 13 to 16 or 71, unlike 266 and 267.
                ' Its sociocultural rows sum to 45 + 30 + 30 + 45 = 150.
                CriaMatrizEDistribuicaoCurricular(265, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(265, 340, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(265, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(265, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, sumario)


                CriaMatrizEDistribuicaoCurricular(265, 65, 0, "Cientifica", "Ciências Aplicadas", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(265, 359, 0, "Cientifica", "Ciências Aplicadas", 90, sumario)

                ' The technological values are identical in all three curricula: 240 + 330 + 270 +
                ' 270 = 1110.
                CriaMatrizEDistribuicaoCurricular(265, 370, 0, "Tecnológica", "Tecnologias Específicas", 240, sumario)
                CriaMatrizEDistribuicaoCurricular(265, 371, 0, "Tecnológica", "Tecnologias Específicas", 330, sumario)
                CriaMatrizEDistribuicaoCurricular(265, 372, 0, "Tecnológica", "Tecnologias Específicas", 270, sumario)
                CriaMatrizEDistribuicaoCurricular(265, 373, 0, "Tecnológica", "Tecnologias Específicas", 270, sumario)
            End If

            If CriaCurriculosCEF("Técnicas Administrativas", "Técnico/a Administrativo/a", 35, 266, 25, 346302, 2, 0) Then

                Dim sumario As New List(Of Double)

                CriaMatrizEDistribuicaoCurricular(266, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 340, 0, "Sociocultural", "Cidadania e Sociedade", 45, sumario)
                ' Here discipline 71 is passed under "Cidadania e Sociedade". In the curricula of
                ' the 2011_09_19 function it was passed under "Línguas, Cultura e Comunicação".
                ' The area is whatever string each call supplies.
                CriaMatrizEDistribuicaoCurricular(266, 71, 0, "Sociocultural", "Cidadania e Sociedade", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, sumario)

                CriaMatrizEDistribuicaoCurricular(266, 65, 0, "Cientifica", "Ciências Aplicadas", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 359, 0, "Cientifica", "Ciências Aplicadas", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 196, 0, "Cientifica", "Ciências Aplicadas", 45, sumario)


                CriaMatrizEDistribuicaoCurricular(266, 370, 0, "Tecnológica", "Tecnologias Específicas", 240, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 371, 0, "Tecnológica", "Tecnologias Específicas", 330, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 372, 0, "Tecnológica", "Tecnologias Específicas", 270, sumario)
                CriaMatrizEDistribuicaoCurricular(266, 373, 0, "Tecnológica", "Tecnologias Específicas", 270, sumario)
            End If

            If CriaCurriculosCEF("Técnicas Administrativas", "Técnico/a Administrativo/a", 35, 267, 23, 346302, 2, 0) Then

                Dim sumario As New List(Of Double)

                ' Curriculum 267 gives the larger value to 168 (192) and 96 to each of 13 to 16.
                ' Línguas sums to 192 + 4×96 = 576.
                CriaMatrizEDistribuicaoCurricular(267, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, sumario)

                CriaMatrizEDistribuicaoCurricular(267, 65, 0, "Cientifica", "Ciências Aplicadas", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 359, 0, "Cientifica", "Ciências Aplicadas", 96, sumario)
                ' Discipline 374, created above, appears only in this curriculum. Its scientific
                ' rows sum to 192 + 96 + 96 = 384.
                CriaMatrizEDistribuicaoCurricular(267, 374, 0, "Cientifica", "Ciências Aplicadas", 96, sumario)


                CriaMatrizEDistribuicaoCurricular(267, 370, 0, "Tecnológica", "Tecnologias Específicas", 240, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 371, 0, "Tecnológica", "Tecnologias Específicas", 330, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 372, 0, "Tecnológica", "Tecnologias Específicas", 270, sumario)
                CriaMatrizEDistribuicaoCurricular(267, 373, 0, "Tecnológica", "Tecnologias Específicas", 270, sumario)
            End If
        Catch ex As Exception
            ' A failure in any discipline or curriculum step of this function is logged as
            ' 2010.120. Any curricula already created before the failure remain in place.
            EscreveLogErro("2010.120", ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Creates disciplines 375 to 378 and three curricula (ids 268, 269 and 270) that share the
    ''' same four technological rows. The sociocultural and scientific rows vary by curriculum.
    ''' </summary>
    Private Function Actualiza_2011_10_03_15_50_00() As Boolean
        Try

            ' These four ids feed the Tecnológica rows of all three blocks below, so they must be
            ' created first.
            CriaNovasDisciplinas(375, "Sistemas e Estações de Tratamento: Funcionamento e Controlo", "S.E.T.F.C.", "SETFC", 1)
            CriaNovasDisciplinas(376, "Operação de Sistemas de Tratamento de Resíduos Sólidos", "O.S.T.R.S.", "OSTRS", 1)
            CriaNovasDisciplinas(377, "Operação de Estações de Tratamento de Águas e Águas Residuais", "O.E.T.A.A.R.", "OETAAR", 1)
            CriaNovasDisciplinas(378, "Gestão de Sistemas de Tratamento Ambiental", "G.S.T.A.", "GSTA", 1)


            ' The fifth argument is 25, 23 and 24 for curricula 268, 269 and 270. The other
            ' CriaCurriculosCEF arguments are the same in all three calls.
            If CriaCurriculosCEF("Gestão de Sistemas Ambientais", "Técnico/a de Gestão do Ambiente", 31, 268, 25, 850303, 2, 0) Then

                Dim sumario As New List(Of Double)

                ' Curriculum 268 follows the same sociocultural pattern as 266: 90 for 168 and for
                ' 13 to 16, then 45, 45, 30 and 90 for Cidadania e Sociedade.
                CriaMatrizEDistribuicaoCurricular(268, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 340, 0, "Sociocultural", "Cidadania e Sociedade", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 71, 0, "Sociocultural", "Cidadania e Sociedade", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, sumario)


                CriaMatrizEDistribuicaoCurricular(268, 65, 0, "Cientifica", "Ciências Aplicadas", 90, sumario)

                ' Disciplines 65, 191 and 187 appear in different orders and with different values
                ' across 268, 269 and 270. Each row is a separate call, so the order shown here
                ' only sets the sequence of the calls.
                CriaMatrizEDistribuicaoCurricular(268, 191, 0, "Cientifica", "Ciências Aplicadas", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 187, 0, "Cientifica", "Ciências Aplicadas", 45, sumario)

                ' The technological values are the same for all three curricula: 350 + 150 + 300 +
                ' 200 = 1000.
                CriaMatrizEDistribuicaoCurricular(268, 375, 0, "Tecnológica", "Tecnologias Específicas", 350, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 376, 0, "Tecnológica", "Tecnologias Específicas", 150, sumario)

                CriaMatrizEDistribuicaoCurricular(268, 377, 0, "Tecnológica", "Tecnologias Específicas", 300, sumario)
                CriaMatrizEDistribuicaoCurricular(268, 378, 0, "Tecnológica", "Tecnologias Específicas", 200, sumario)
            End If

            If CriaCurriculosCEF("Gestão de Sistemas Ambientais", "Técnico/a de Gestão do Ambiente", 31, 269, 23, 850303, 2, 0) Then

                Dim sumario As New List(Of Double)

                CriaMatrizEDistribuicaoCurricular(269, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, sumario)


                ' In 269 the largest scientific value goes to 187 (192), with 96 each for 191 and
                ' 65. The total is 384.
                CriaMatrizEDistribuicaoCurricular(269, 187, 0, "Cientifica", "Ciências Aplicadas", 192, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 191, 0, "Cientifica", "Ciências Aplicadas", 96, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 65, 0, "Cientifica", "Ciências Aplicadas", 96, sumario)

                CriaMatrizEDistribuicaoCurricular(269, 375, 0, "Tecnológica", "Tecnologias Específicas", 350, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 376, 0, "Tecnológica", "Tecnologias Específicas", 150, sumario)

                CriaMatrizEDistribuicaoCurricular(269, 377, 0, "Tecnológica", "Tecnologias Específicas", 300, sumario)
                CriaMatrizEDistribuicaoCurricular(269, 378, 0, "Tecnológica", "Tecnologias Específicas", 200, sumario)
            End If

            If CriaCurriculosCEF("Gestão de Sistemas Ambientais", "Técnico/a de Gestão do Ambiente", 31, 270, 24, 850303, 2, 0) Then

                Dim sumario As New List(Of Double)

                ' Curriculum 270 has no rows for 13 to 16 or 71 and no scientific row for 65. Its
                ' sociocultural rows sum to 45 + 30 + 30 + 45 = 150.
                CriaMatrizEDistribuicaoCurricular(270, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, sumario)
                CriaMatrizEDistribuicaoCurricular(270, 340, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(270, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, sumario)
                CriaMatrizEDistribuicaoCurricular(270, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, sumario)


                CriaMatrizEDistribuicaoCurricular(270, 187, 0, "Cientifica", "Ciências Aplicadas", 90, sumario)
                CriaMatrizEDistribuicaoCurricular(270, 191, 0, "Cientifica", "Ciências Aplicadas", 90, sumario)


                CriaMatrizEDistribuicaoCurricular(270, 375, 0, "Tecnológica", "Tecnologias Específicas", 350, sumario)
                CriaMatrizEDistribuicaoCurricular(270, 376, 0, "Tecnológica", "Tecnologias Específicas", 150, sumario)

                CriaMatrizEDistribuicaoCurricular(270, 377, 0, "Tecnológica", "Tecnologias Específicas", 300, sumario)
                CriaMatrizEDistribuicaoCurricular(270, 378, 0, "Tecnológica", "Tecnologias Específicas", 200, sumario)
            End If
        Catch ex As Exception
            ' The last code in this sequence, 2010.121. Any exception from discipline creation or
            ' from any of the three curricula ends up here.
            EscreveLogErro("2010.121", ex.Message)
            Return False
        End Try

        Return True
    End Function
End Class
End Namespace
