' Applies a series of dated database updates to the basic-education database, one private Sub per
' step. Each step either runs raw SQL through ExecuteSQL, creates or alters tables and columns
' through helper methods, or seeds new disciplines and vocational (CEF) curricula. The curriculum
' steps share one pattern: create the disciplines with CriaNovasDisciplinas, then call
' CriaCurriculosCEF for each curriculum and, only when it returns True, add one matrix and
' distribution row per discipline with its hour load. Later steps depend on earlier ones, so they
' must run in the order of the timestamps in their names. For example, M_ExameSecundario.Final is
' created before it is filled, and the meta tables are created before their Designacao columns are
' widened.
Imports LorroTix.SubSonicHelper
Imports LorroTix.Modelo
Imports InovarMais.Core
Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Chooses the rows to change through a subquery. It joins C_Curso to C_MatrizCurricular on the
    ''' course key, keeps courses whose Codigo_Interno is 280 or 281 and rows whose FK_Disciplina is
    ''' 214 or 208, and returns their matrix keys. Every correspondence row tied to one of those
    ''' keys gets discipline type 3, and all other rows are left alone. The step writes a constant,
    ''' so running it again gives the same result.
    ''' </summary>
    Private Sub Actualiza_2012_07_18_16_50_00()
        'Correcção de erro número 8784
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "UPDATE C_CorrespondenciaTipoDisciplinasSecundario " & _
                                                              "SET Fk_TipoDisciplina = 3 " & _
                                                              "WHERE Fk_MatrizCurricular IN " & _
                                                              "( SELECT PK_MatrizCurricular " & _
                                                              "FROM C_Curso " & _
                                                              "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso " & _
                                                              "WHERE Codigo_Interno IN (280, 281) " & _
                                                              "AND FK_Disciplina IN (214, 208))", 0)
    End Sub

    ''' <summary>
    ''' Creates disciplines 384 to 387, then builds four Produção Florestal curricula numbered 284
    ''' to 287 from those disciplines and from existing ones. The curriculum number passed as the
    ''' fourth argument of CriaCurriculosCEF is repeated as the first argument of every matrix call
    ''' in the same block. Keep the two equal when copying or editing a block, or the rows are
    ''' attached to a different curriculum.
    ''' </summary>
    Private Sub Actualiza_2012_07_26_18_30_00()
        'Adicionar materias e novos Curriculos
        'Produção Florestal

        'Novas Disciplinas
        CriaNovasDisciplinas(384, "Instalação e Manutenção de Povoamentos Florestais", "I.M.P.F.", "IMPF", 1)
        ' Discipline 385 appears in all four curricula below, so it must be created here, before
        ' any of the blocks reference it.
        CriaNovasDisciplinas(385, "Recursos Cinegéticos", "R.C.", "RC", 1)
        CriaNovasDisciplinas(386, "Recursos Pecuários", "R.P.", "RP", 1)
        ' Disciplines 386 and 387 are used only in curricula 286 and 287, not in 284 or 285.
        CriaNovasDisciplinas(387, "Contabilidade e Gestão da Empresa Agrícola", "C.G.E.A.", "CGEA", 1)

        '284 - PF - B2 - LS
        If CriaCurriculosCEF("Produção Florestal", "Operador/a Florestal", 23, 284, 14, 623301, 1, 0) Then
            ' A new list is made for each curriculum and passed to every matrix call in that
            ' block. Whatever those calls store in it therefore never reaches the next
            ' curriculum's block.
            Dim CargasHorariasNovas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(284, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, CargasHorariasNovas)
            ' Only disciplines 13 to 16 pass 21 as the third argument, in this block and in every
            ' later block that includes them; every other row passes 0.
            CriaMatrizEDistribuicaoCurricular(284, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, CargasHorariasNovas)
            ' The Cientifica component has two rows here, with loads of 190 and 98.
            CriaMatrizEDistribuicaoCurricular(284, 65, 0, "Cientifica", "Ciências Aplicadas", 190, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 66, 0, "Cientifica", "Ciências Aplicadas", 98, CargasHorariasNovas)
            ' The Tecnológica rows use disciplines 352, 384 and 385 with loads of 350, 375 and
            ' 175. These three loads are the same in all four Produção Florestal curricula, while
            ' the sociocultural and scientific loads change from block to block.
            CriaMatrizEDistribuicaoCurricular(284, 352, 0, "Tecnológica", "Tecnologias Específicas", 350, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 384, 0, "Tecnológica", "Tecnologias Específicas", 375, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(284, 385, 0, "Tecnológica", "Tecnologias Específicas", 175, CargasHorariasNovas)
        End If
        'Produção Florestal B3 - LS
        If CriaCurriculosCEF("Produção Florestal", "Operador/a Florestal", 23, 285, 15, 623301, 1, 0) Then
            ' This block has its own list, separate from the one used for curriculum 284.
            Dim CargasHorariasNovas As New List(Of Double)
            ' Curriculum 285 uses the same disciplines as 284 with smaller sociocultural and
            ' scientific loads. For example, discipline 4 gets 90 here against 288 in 284, and
            ' discipline 65 gets 45 against 190.
            CriaMatrizEDistribuicaoCurricular(285, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 65, 0, "Cientifica", "Ciências Aplicadas", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 66, 0, "Cientifica", "Ciências Aplicadas", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 352, 0, "Tecnológica", "Tecnologias Específicas", 350, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 384, 0, "Tecnológica", "Tecnologias Específicas", 375, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(285, 385, 0, "Tecnológica", "Tecnologias Específicas", 175, CargasHorariasNovas)
        End If
        'Produção Florestal B4 - LS

        If CriaCurriculosCEF("Produção Florestal", "Operador/a Florestal", 23, 286, 16, 623301, 1, 0) Then
            ' Curriculum 286 differs from 284 and 285: discipline 31 replaces 66 in the scientific
            ' component, and disciplines 386 and 387 are added to the technological one.
            Dim CargasHorariasNovas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(286, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 65, 0, "Cientifica", "Ciências Aplicadas", 210, CargasHorariasNovas)
            ' Discipline 31 takes the place held by 66 in curricula 284 and 285.
            CriaMatrizEDistribuicaoCurricular(286, 31, 0, "Cientifica", "Ciências Aplicadas", 123, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 352, 0, "Tecnológica", "Tecnologias Específicas", 350, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 384, 0, "Tecnológica", "Tecnologias Específicas", 375, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 385, 0, "Tecnológica", "Tecnologias Específicas", 175, CargasHorariasNovas)
            ' These last two rows add 100 and 150 hours. This brings the technological component
            ' to 350 + 375 + 175 + 100 + 150 = 1150, against 900 in curricula 284 and 285.
            CriaMatrizEDistribuicaoCurricular(286, 386, 0, "Tecnológica", "Tecnologias Específicas", 100, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(286, 387, 0, "Tecnológica", "Tecnologias Específicas", 150, CargasHorariasNovas)
        End If
        'Produção Florestal B4 - LS

        If CriaCurriculosCEF("Produção Florestal", "Operador/a Florestal", 23, 287, 17, 623301, 1, 0) Then
            ' Curriculum 287 uses the same disciplines as 286, with smaller sociocultural and
            ' scientific loads.
            Dim CargasHorariasNovas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(287, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            ' Discipline 71 gets 21 hours here, against 96 in curriculum 286.
            CriaMatrizEDistribuicaoCurricular(287, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 65, 0, "Cientifica", "Ciências Aplicadas", 45, CargasHorariasNovas)
            ' Discipline 31 appears here with 21 hours, matching the swap from 66 made in
            ' curriculum 286.
            CriaMatrizEDistribuicaoCurricular(287, 31, 0, "Cientifica", "Ciências Aplicadas", 21, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 352, 0, "Tecnológica", "Tecnologias Específicas", 350, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 384, 0, "Tecnológica", "Tecnologias Específicas", 375, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 385, 0, "Tecnológica", "Tecnologias Específicas", 175, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 386, 0, "Tecnológica", "Tecnologias Específicas", 100, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(287, 387, 0, "Tecnológica", "Tecnologias Específicas", 150, CargasHorariasNovas)
        End If
    End Sub

    Private Sub Actualiza_2012_07_27_16_10_00()
        Try
            ' Any exception from changing D_Log.Descricao to TEXT NULL is caught and discarded, so
            ' a failure here does not propagate out of this method.
            AlterarTamanhoCampoNaTabela("D_Log", "Descricao", "TEXT NULL")
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Creates disciplines 388 to 390, then builds Marcenaria curricula 288 to 291 in the same
    ''' pattern as the Produção Florestal step. The existing discipline 180 replaces 352 in the
    ''' technological component.
    ''' </summary>
    Private Sub Actualiza_2012_07_30_18_10_00()
        'Marcenaria
        'Disciplinas Novas
        CriaNovasDisciplinas(388, "Técnicas Simples de Marcenaria", "T.S.M.", "TSM", 1)
        CriaNovasDisciplinas(389, "Técnicas de Marcenaria em Mobiliário de Estilo", "T.M.M.E.", "TMME", 1)
        CriaNovasDisciplinas(390, "Técnicas de Marcenaria em Peças de Criação", "T.M.P.C.", "TMPC", 1)
        '288 - M - B2 - LS
        If CriaCurriculosCEF("Marcenaria", "Marceneiro/a", 18, 288, 14, 543304, 1, 0) Then
            ' A fresh list for curriculum 288's matrix calls.
            Dim CargasHorariasNovas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(288, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 65, 0, "Cientifica", "Ciências Aplicadas", 190, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 66, 0, "Cientifica", "Ciências Aplicadas", 98, CargasHorariasNovas)
            ' The technological rows are 180, 388, 389 and 390 with loads of 290, 170, 200 and
            ' 180, which sum to 840. These same four loads repeat in all four Marcenaria
            ' curricula.
            CriaMatrizEDistribuicaoCurricular(288, 180, 0, "Tecnológica", "Tecnologias Específicas", 290, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 388, 0, "Tecnológica", "Tecnologias Específicas", 170, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 389, 0, "Tecnológica", "Tecnologias Específicas", 200, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(288, 390, 0, "Tecnológica", "Tecnologias Específicas", 180, CargasHorariasNovas)
        End If

        ' This call creates curriculum 289. Its fifth argument is 15, following 14 for 288, 16 for
        ' 290 and 17 for 291.
        If CriaCurriculosCEF("Marcenaria", "Marceneiro/a", 18, 289, 15, 543304, 1, 0) Then
            Dim CargasHorariasNovas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(289, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 65, 0, "Cientifica", "Ciências Aplicadas", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 66, 0, "Cientifica", "Ciências Aplicadas", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 180, 0, "Tecnológica", "Tecnologias Específicas", 290, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 388, 0, "Tecnológica", "Tecnologias Específicas", 170, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 389, 0, "Tecnológica", "Tecnologias Específicas", 200, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(289, 390, 0, "Tecnológica", "Tecnologias Específicas", 180, CargasHorariasNovas)

        End If
        'Marcenaria B4 - LS
        If CriaCurriculosCEF("Marcenaria", "Marceneiro/a", 18, 290, 16, 543304, 1, 0) Then
            Dim CargasHorariasNovas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(290, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 65, 0, "Cientifica", "Ciências Aplicadas", 210, CargasHorariasNovas)
            ' Curricula 290 and 291 use discipline 32 in the scientific component where 288 and
            ' 289 use 66.
            CriaMatrizEDistribuicaoCurricular(290, 32, 0, "Cientifica", "Ciências Aplicadas", 123, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 180, 0, "Tecnológica", "Tecnologias Específicas", 290, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 388, 0, "Tecnológica", "Tecnologias Específicas", 170, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 389, 0, "Tecnológica", "Tecnologias Específicas", 200, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(290, 390, 0, "Tecnológica", "Tecnologias Específicas", 180, CargasHorariasNovas)
        End If

        'Marcenaria B4 - LS
        If CriaCurriculosCEF("Marcenaria", "Marceneiro/a", 18, 291, 17, 543304, 1, 0) Then
            Dim CargasHorariasNovas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(291, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 65, 0, "Cientifica", "Ciências Aplicadas", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 32, 0, "Cientifica", "Ciências Aplicadas", 21, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 180, 0, "Tecnológica", "Tecnologias Específicas", 290, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 388, 0, "Tecnológica", "Tecnologias Específicas", 170, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 389, 0, "Tecnológica", "Tecnologias Específicas", 200, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(291, 390, 0, "Tecnológica", "Tecnologias Específicas", 180, CargasHorariasNovas)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Final column to M_ExameSecundario and then fills it. The column has to exist before
    ''' the UPDATE runs, because the UPDATE names it.
    ''' </summary>
    Private Sub Actualiza_2012_07_31_14_30_00()
        'Para correcção das módulos em secundário
        CriaCampo("Final", "M_ExameSecundario", "varchar(250) NULL")
        ' The value is quoted, so each NULL Final receives the literal text ExamePontos, not the
        ' value of a column. The step of 2012_08_08 later replaces exactly that text with the
        ' column's value.
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "UPDATE M_ExameSecundario SET Final = 'ExamePontos' WHERE Final IS NULL", 0)
    End Sub

    ''' <summary>
    ''' Builds one dictionary of column names and SQL types per table, then creates four meta tables
    ''' from them. The dictionaries must be filled before CriaTabela runs, since they hold the
    ''' column definitions.
    ''' </summary>
    Private Sub Actualiza_2012_08_01_18_40_00()
        ' -- NOVAS TABELAS
        Dim Metas_Campos As New Dictionary(Of String, String)
        ' Each key becomes a column name and each value its SQL type. Every column in this step is
        ' declared NULL.
        Metas_Campos("Abreviatura") = "INT NULL"
        Metas_Campos("Designacao") = "VARCHAR(255) NULL"
        Metas_Campos("Valor") = "INT NULL"
        Metas_Campos("Ordem") = "INT NULL"
        Metas_Campos("Positiva") = "BIT NULL"
        Metas_Campos("AnoLectivo") = "INT NULL"
        Metas_Campos("FK_NivelEnsino") = "INT NULL"
        Dim Avaliacao_Meta_Campos As New Dictionary(Of String, String)
        Avaliacao_Meta_Campos("Designacao") = "VARCHAR(255) NULL"
        Avaliacao_Meta_Campos("AnoLectivo") = "INT NULL"
        Avaliacao_Meta_Campos("FK_DistribuicaoCurricular") = "INT NULL"
        Dim Dominio_Meta_Campos As New Dictionary(Of String, String)
        Dominio_Meta_Campos("Designacao") = "VARCHAR(255) NULL"
        Dominio_Meta_Campos("FK_DominioMeta") = "INT NULL"
        Dim Objectivo_Meta_Campos As New Dictionary(Of String, String)
        Objectivo_Meta_Campos("Designacao") = "VARCHAR(255) NULL"
        Objectivo_Meta_Campos("FK_ObjectivoMeta") = "INT NULL"

        ' Each table gets the columns of the dictionary passed beside it. D_DominioMeta receives
        ' Designacao, AnoLectivo and FK_DistribuicaoCurricular; D_ObjectivoMeta receives
        ' Designacao and FK_DominioMeta; D_DescritorMeta receives Designacao and FK_ObjectivoMeta.
        CriaTabela("D_AvaliacaoMeta", Metas_Campos)
        CriaTabela("D_DominioMeta", Avaliacao_Meta_Campos)
        CriaTabela("D_ObjectivoMeta", Dominio_Meta_Campos)
        CriaTabela("D_DescritorMeta", Objectivo_Meta_Campos)
    End Sub

    Private Sub Actualiza_2012_08_07_11_50_00()
        ' Without quotes, ExamePontos refers to the column, so each row whose Final is still NULL
        ' takes that column's value. Because the step of 2012_07_31 had already filled the NULLs
        ' present at that time, this only reaches rows left NULL since then.
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "UPDATE M_ExameSecundario SET Final = ExamePontos WHERE Final IS NULL", 0)
    End Sub

    Private Sub Actualiza_2012_08_08_13_30_00()
        ' Replaces the literal text ExamePontos, written by the step of 2012_07_31, with the value
        ' of the ExamePontos column. Rows whose Final holds any other value are not touched.
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "UPDATE M_ExameSecundario SET Final = ExamePontos WHERE Final = 'ExamePontos'", 0)
    End Sub

    ''' <summary>
    ''' Deletes distribution rows selected by a subquery. The subquery joins each matrix to its
    ''' distribution rows and its correspondence rows and keeps those with discipline type 5 or 6,
    ''' FK_Ano of 14 or 15, and a nonzero FK_GrupoOpcaoDisciplinar. Rows whose group is 0 are kept.
    ''' The deleted rows are not recovered by any step here.
    ''' </summary>
    Private Sub Actualiza_2012_08_16_13_00_00()
        'As disciplinas opcionais de 10.ºanos não têm grupo opcionais por regra: devem ser eliminados
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "DELETE FROM C_DistribuicaoCurricular WHERE PK_DistribuicaoCurricular IN ( " & _
                                                              "SELECT PK_DistribuicaoCurricular " & _
                                                              "FROM C_MatrizCurricular c " & _
                                                              "JOIN C_DistribuicaoCurricular d ON c.PK_MatrizCurricular = d.FK_MatrizCurricular " & _
                                                              "JOIN C_CorrespondenciaTipoDisciplinasSecundario t ON c.PK_MatrizCurricular = t.Fk_MatrizCurricular " & _
                                                              "WHERE Fk_TipoDisciplina IN (5, 6) " & _
                                                              "AND FK_GrupoOpcaoDisciplinar <> 0 " & _
                                                              "AND FK_Ano IN (14, 15))", 0)

    End Sub

    ''' <summary>
    ''' Creates disciplines 391 to 394, then builds curricula 292 to 294 for Instalação e Gestão de
    ''' Redes Informáticas. These calls pass 9 as the third argument, 23 to 25 as the fifth and 2 as
    ''' the seventh, where the earlier CEF steps passed 1.
    ''' </summary>
    Private Sub Actualiza_2012_08_22_17_40_00()
        'CEF Instalação e Gestão de Redes Informáticas
        'Disciplinas Novas
        CriaNovasDisciplinas(391, "Instalação de Computadores, Periféricos e Redes", "I.C.P.R.", "ICPR", 1)
        CriaNovasDisciplinas(392, "Arquitectura de Redes Locais", "A.R.L.", "ARL", 1)
        CriaNovasDisciplinas(393, "Instalação de Redes Cliente-Servidor", "I.R.C.S.", "IRCS", 1)
        CriaNovasDisciplinas(394, "Projecto, Instalação e Configuração de Redes", "P.I.C.R.", "PICR", 1)

        ' The two leading strings are the name and the job title, and 292 is the curriculum number
        ' that the matrix calls below repeat.
        If CriaCurriculosCEF("Instalação e Gestão de Redes Informáticas", "Técnico/a de Informática/Instalação e Gestão de Redes", 9, 292, 23, 481302, 2, 0) Then
            Dim CargasHorariasNovas As New List(Of Double)
            'B2
            CriaMatrizEDistribuicaoCurricular(292, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, CargasHorariasNovas)
            ' As in the other steps, only disciplines 13 to 16 pass 21 as the third argument.
            CriaMatrizEDistribuicaoCurricular(292, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, CargasHorariasNovas)

            ' In this block discipline 340 and discipline 71 are both placed under Cidadania e
            ' Sociedade, whereas the earlier steps place 71 under Línguas, Cultura e Comunicação.
            CriaMatrizEDistribuicaoCurricular(292, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 65, 0, "Cientifica", "Ciências Aplicadas", 192, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 190, 0, "Cientifica", "Ciências Aplicadas", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 191, 0, "Cientifica", "Ciências Aplicadas", 96, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 391, 0, "Tecnológica", "Tecnologias Específicas", 280, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 392, 0, "Tecnológica", "Tecnologias Específicas", 270, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 393, 0, "Tecnológica", "Tecnologias Específicas", 350, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(292, 394, 0, "Tecnológica", "Tecnologias Específicas", 200, CargasHorariasNovas)
        End If
        If CriaCurriculosCEF("Instalação e Gestão de Redes Informáticas", "Técnico/a de Informática/Instalação e Gestão de Redes", 9, 293, 24, 481302, 2, 0) Then
            ' Curriculum 293 has no rows for disciplines 13 to 16 or 71. Its scientific component
            ' uses 65 and 32 instead of 65, 190 and 191.
            Dim CargasHorariasNovas As New List(Of Double)
            'B3
            CriaMatrizEDistribuicaoCurricular(293, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(293, 340, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(293, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(293, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(293, 65, 0, "Cientifica", "Ciências Aplicadas", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(293, 32, 0, "Cientifica", "Ciências Aplicadas", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(293, 391, 0, "Tecnológica", "Tecnologias Específicas", 280, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(293, 392, 0, "Tecnológica", "Tecnologias Específicas", 270, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(293, 393, 0, "Tecnológica", "Tecnologias Específicas", 350, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(293, 394, 0, "Tecnológica", "Tecnologias Específicas", 200, CargasHorariasNovas)
        End If
        If CriaCurriculosCEF("Instalação e Gestão de Redes Informáticas", "Técnico/a de Informática/Instalação e Gestão de Redes", 9, 294, 25, 481302, 2, 0) Then
            ' Curriculum 294 includes the same disciplines as 292, but each of 13 to 16 gets 90
            ' hours instead of 96.
            Dim CargasHorariasNovas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(294, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 340, 0, "Sociocultural", "Cidadania e Sociedade", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 71, 0, "Sociocultural", "Cidadania e Sociedade", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 65, 0, "Cientifica", "Ciências Aplicadas", 90, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 190, 0, "Cientifica", "Ciências Aplicadas", 45, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 191, 0, "Cientifica", "Ciências Aplicadas", 45, CargasHorariasNovas)
            ' The technological rows are 280, 270, 350 and 200 hours, which sum to 1100. These
            ' same loads appear in all three curricula of this step.
            CriaMatrizEDistribuicaoCurricular(294, 391, 0, "Tecnológica", "Tecnologias Específicas", 280, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 392, 0, "Tecnológica", "Tecnologias Específicas", 270, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 393, 0, "Tecnológica", "Tecnologias Específicas", 350, CargasHorariasNovas)
            CriaMatrizEDistribuicaoCurricular(294, 394, 0, "Tecnológica", "Tecnologias Específicas", 200, CargasHorariasNovas)
        End If
    End Sub

    ''' <summary>
    ''' Renames discipline 8 through the helper, leaving its id unchanged, so rows that reference
    ''' discipline 8 keep pointing at it.
    ''' </summary>
    Private Sub Actualiza_2012_08_28_17_05_00()
        'Alteração de nome da disciplina Expressão Físico-Motora
        CorrigeNomeDisciplina(8, "Expressão Físico-Motora")
    End Sub

    ''' <summary>
    ''' Widens Designacao in the three meta tables created by the step of 2012_08_01. Those tables
    ''' must already exist, so this step has to run after that one.
    ''' </summary>
    Private Sub Actualiza_2012_08_31_11_40_00()
        'Aumenta tamanho da coluna de designação para as metas
        AlterarTamanhoCampoNaTabela("D_DominioMeta", "Designacao", "VARCHAR(1000)")
        ' Each table is altered separately with the same VARCHAR(1000) type.
        AlterarTamanhoCampoNaTabela("D_ObjectivoMeta", "Designacao", "VARCHAR(1000)")
        AlterarTamanhoCampoNaTabela("D_DescritorMeta", "Designacao", "VARCHAR(1000)")
    End Sub
    ''' <summary>
    ''' Creates a per-class configuration table with FK_Turma and
    ''' NumeroMaximoMinutosParaEditarSumarioFaltas, both INT. It then creates the _NomeBdRegular
    ''' helper table if it does not exist yet.
    ''' </summary>
    Private Sub Actualiza_2012_09_03_09_52_00()
        'tabela de configuração de regra de sumários de turma
        Dim ConfigTable As New Dictionary(Of String, String)
        ' Unlike the meta tables, these columns are declared without NULL.
        ConfigTable("FK_Turma") = "INT"
        ConfigTable("NumeroMaximoMinutosParaEditarSumarioFaltas") = "INT"
        CriaTabela("C_ConfiguracaoSumarioTurma", ConfigTable)

        'Cria tabela de apoio para colocar o nome da base de dados em modo regular para clientes com sql express
        If VerificaExisteTabela("_NomeBdRegular", "") = False Then
            ' This line runs only when VerificaExisteTabela returns False, so running the step
            ' again does not try to create the table a second time. The table has a single TINYINT
            ' column named ID.
            SQL.X(ConnString.SubsonicProviderHelpers.Basico, "CREATE TABLE [dbo].[_NomeBdRegular] (ID TINYINT)", SQL.EmptyParam)
        End If

    End Sub

End Class
End Namespace
