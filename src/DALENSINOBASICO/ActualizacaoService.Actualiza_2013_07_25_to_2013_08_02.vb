Imports LorroTix.DALENSINOBASICO.DomainModel
Imports LorroTix.DALENSINOBASICO.RequestsResponse
Imports LorroTix.DALENSINOBASICO.ViewModel
Imports InovarMais.Core.DomainModel
Imports i9.Services
Imports ServiceStack.Text
Imports System.Transactions

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService


#Region "Actualizações versão 5"

#Region "Actualizações 3ºT 2013"
#Region "Criação nova disciplina versão 1.0.0.5"
    ''' <summary>
    ''' Registers subjects 512 to 520 and the CEF curricula 354 and 356 to 366 with their subject
    ''' rows. Each subject is registered before the first curriculum that lists its id, so the order
    ''' of statements matters. The curriculum blocks do not share state with each other.
    ''' </summary>
    Private Sub Actualiza_2013_07_25_15_50_00()
        ' The subject rows below run only when this call returns True. On False the whole block is
        ' skipped. Nothing later in this method reads that result, so the subject and curriculum
        ' calls that follow still run.
        If CriaCurriculosCEF("Mecânica de Automóveis Ligeiros", "Mecânico/a de Automóveis Ligeiros", 15, 354, 27, 525305, 2, 0) Then
            ' Each curriculum gets its own empty list, passed as the last argument of every row.
            ' CEF rows give their hours as a single total in the argument before it.
            Dim MC As New List(Of Double)

            ' The first argument must match the curriculum id given to CriaCurriculosCEF above
            ' (354). The True guard covers only that id.
            CriaMatrizEDistribuicaoCurricular(354, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            ' Subjects 13 to 16 each appear with 21 as the third argument and the same area. This
            ' gives four rows that differ only in subject id. Rows that do not use this value pass
            ' 0.
            CriaMatrizEDistribuicaoCurricular(354, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(354, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(354, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(354, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            ' Subjects 340 and 71 both sit in Cidadania e Sociedade here with 21 hours each. In
            ' the blocks that pass 1 as the seventh argument of CriaCurriculosCEF, subject 71 is
            ' filed under Línguas, Cultura e Comunicação instead.
            CriaMatrizEDistribuicaoCurricular(354, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            CriaMatrizEDistribuicaoCurricular(354, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            ' Subject 73 is given 30 hours in every CEF curriculum in this method, whatever the
            ' other Sociocultural values are.
            CriaMatrizEDistribuicaoCurricular(354, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            ' Sociocultural total for 354: 192 + 4 × 96 + 21 + 21 + 30 + 90 = 738 hours.
            CriaMatrizEDistribuicaoCurricular(354, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, MC)
            ' Cientifica for 354 is two rows, subjects 65 and 431, at 45 hours each, for 90 in
            ' total. With the 855 Tecnológica hours, the values passed for this curriculum sum to
            ' 738 + 90 + 855 = 1683.
            CriaMatrizEDistribuicaoCurricular(354, 65, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(354, 431, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            ' Tecnológica total for 354 is 255 + 180 + 165 + 255 = 855 hours.
            CriaMatrizEDistribuicaoCurricular(354, 138, 0, "Tecnológica", "Tecnologias Específicas", 255, MC)
            CriaMatrizEDistribuicaoCurricular(354, 139, 0, "Tecnológica", "Tecnologias Específicas", 180, MC)
            CriaMatrizEDistribuicaoCurricular(354, 140, 0, "Tecnológica", "Tecnologias Específicas", 165, MC)
            ' Subjects 138, 139, 140 and 87 occur only in curriculum 354 within this method, and
            ' none of them is registered by CriaNovasDisciplinas here.
            CriaMatrizEDistribuicaoCurricular(354, 87, 0, "Tecnológica", "Tecnologias Específicas", 255, MC)
        End If

        ' Subjects 512 to 515 are registered before curriculum 356, the first one that lists them.
        ' Keep these calls ahead of curricula 356 to 360 if statements are reordered.
        CriaNovasDisciplinas(512, "Manutenção e Reparação de Redes de Água e Esgotos", "M.R.R.A.E.", "MRRAE", 1)

        ' Each registration passes the id, the full name, a dotted abbreviation, the same
        ' abbreviation without dots, and 1. For 513 these are M.R.E.M.M.A. and MREMMA.
        CriaNovasDisciplinas(513, "Manutenção e Reparação de Estruturas de Madeira, Metálicas e Alvenaria", "M.R.E.M.M.A.", "MREMMA", 1)

        CriaNovasDisciplinas(514, "Manutenção e Reparação de Instalações Eléctricas", "M.R.I.E.", "MRIE", 1)

        ' Ids 512 to 515 are each used once per curriculum 356 to 360, always in the Tecnológica
        ' area. Changing an id here means changing the five matching rows below as well.
        CriaNovasDisciplinas(515, "Manutenção e Reparação de Equipamentos", "M.R.E.", "MRE", 1)

        ' Same course name and title as the next four calls. Only the curriculum id and the fifth
        ' and seventh arguments tell the five curricula 356 to 360 apart.
        If CriaCurriculosCEF("Manutenção Hoteleira", "Operador/a de Manutenção Hoteleira", 26, 356, 14, 811302, 1, 0) Then
            ' MC is declared inside the If, so it exists only when the curriculum call returned
            ' True. It goes out of scope at End If, which keeps the next block from reaching it.
            Dim MC As New List(Of Double)

            ' Subject 4 opens every block that passes 1 as the seventh argument, where blocks
            ' passing 2 open with 168. Here it carries 288 hours, its largest value in this
            ' method.
            CriaMatrizEDistribuicaoCurricular(356, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, MC)
            CriaMatrizEDistribuicaoCurricular(356, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(356, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(356, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(356, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            ' Subject 71 is filed under Línguas, Cultura e Comunicação here, as in 357 to 359, 361
            ' and 362. Curricula 354, 360, 363, 364 and 365 file it under Cidadania e Sociedade.
            CriaMatrizEDistribuicaoCurricular(356, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            ' Sociocultural for 356 sums to 288 + 4 × 96 + 96 + 192 + 30 + 192 = 1182 hours. Of
            ' these, 768 are in Línguas, Cultura e Comunicação and 414 in Cidadania e Sociedade.
            CriaMatrizEDistribuicaoCurricular(356, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, MC)
            CriaMatrizEDistribuicaoCurricular(356, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(356, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, MC)
            ' Cientifica for 356 is 190 + 98 = 288. Adding 1182 Sociocultural and 890 Tecnológica
            ' gives 2360 hours passed for curriculum 356.
            CriaMatrizEDistribuicaoCurricular(356, 65, 0, "Cientifica", "Ciências Aplicadas", 190, MC)
            ' Subject 66 is listed only in 356 and 357. The other curricula here put 431, 426 or
            ' 341 in that place, or repeat subjects 13 to 16 under Cientifica.
            CriaMatrizEDistribuicaoCurricular(356, 66, 0, "Cientifica", "Ciências Aplicadas", 98, MC)
            ' The four Tecnológica rows are the same in curricula 356 to 360: 210 + 225 + 240 +
            ' 215 = 890 hours over subjects 512 to 515.
            CriaMatrizEDistribuicaoCurricular(356, 512, 0, "Tecnológica", "Tecnologias Específicas", 210, MC)
            CriaMatrizEDistribuicaoCurricular(356, 513, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
            CriaMatrizEDistribuicaoCurricular(356, 514, 0, "Tecnológica", "Tecnologias Específicas", 240, MC)
            CriaMatrizEDistribuicaoCurricular(356, 515, 0, "Tecnológica", "Tecnologias Específicas", 215, MC)
        End If

        ' Curriculum 357 has the same subjects and areas as 356. It differs in its hours and in
        ' passing 15 as the fifth argument. Its Sociocultural hours are 90 + 4 × 45 + 45 + 90 + 30
        ' + 45 = 480.
        If CriaCurriculosCEF("Manutenção Hoteleira", "Operador/a de Manutenção Hoteleira", 26, 357, 15, 811302, 1, 0) Then
            Dim MC As New List(Of Double)

            CriaMatrizEDistribuicaoCurricular(357, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, MC)
            CriaMatrizEDistribuicaoCurricular(357, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(357, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(357, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(357, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(357, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(357, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, MC)
            CriaMatrizEDistribuicaoCurricular(357, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(357, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, MC)
            ' Cientifica for 357 is 45 + 45 = 90, for a total of 480 + 90 + 890 = 1460 hours.
            CriaMatrizEDistribuicaoCurricular(357, 65, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(357, 66, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(357, 512, 0, "Tecnológica", "Tecnologias Específicas", 210, MC)
            CriaMatrizEDistribuicaoCurricular(357, 513, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
            CriaMatrizEDistribuicaoCurricular(357, 514, 0, "Tecnológica", "Tecnologias Específicas", 240, MC)
            CriaMatrizEDistribuicaoCurricular(357, 515, 0, "Tecnológica", "Tecnologias Específicas", 215, MC)
        End If

        ' Curriculum 358 passes 16 as the fifth argument. Its hour values sum to 2966, the largest
        ' of any curriculum in this method.
        If CriaCurriculosCEF("Manutenção Hoteleira", "Operador/a de Manutenção Hoteleira", 26, 358, 16, 811302, 1, 0) Then
            Dim MC As New List(Of Double)

            CriaMatrizEDistribuicaoCurricular(358, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            ' This curriculum uses 22 for subjects 13 to 16, where 356 and 357 use 21.
            CriaMatrizEDistribuicaoCurricular(358, 13, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(358, 14, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(358, 15, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(358, 16, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(358, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            ' Sociocultural for 358 is 192 + 4 × 192 + 96 + 192 + 30 + 96 = 1374 hours. Curriculum
            ' 361 has the same per-subject values, but it passes 21 rather than 22 for subjects 13
            ' to 16.
            CriaMatrizEDistribuicaoCurricular(358, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, MC)
            CriaMatrizEDistribuicaoCurricular(358, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(358, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, MC)
            ' Cientifica for 358 is 210 + 4 × 123 = 702 hours. It is spread over subject 65 and
            ' the second appearance of subjects 13 to 16, so the total is 1374 + 702 + 890 = 2966.
            CriaMatrizEDistribuicaoCurricular(358, 65, 0, "Cientifica", "Ciências Aplicadas", 210, MC)
            ' Subjects 13 to 16 appear a second time in this curriculum, now with 24 and the
            ' Cientifica area. The same subject id can therefore occur twice in one curriculum
            ' when the third argument and the area differ.
            CriaMatrizEDistribuicaoCurricular(358, 13, 24, "Cientifica", "Ciências Aplicadas", 123, MC)
            CriaMatrizEDistribuicaoCurricular(358, 14, 24, "Cientifica", "Ciências Aplicadas", 123, MC)
            CriaMatrizEDistribuicaoCurricular(358, 15, 24, "Cientifica", "Ciências Aplicadas", 123, MC)
            CriaMatrizEDistribuicaoCurricular(358, 16, 24, "Cientifica", "Ciências Aplicadas", 123, MC)
            CriaMatrizEDistribuicaoCurricular(358, 512, 0, "Tecnológica", "Tecnologias Específicas", 210, MC)
            CriaMatrizEDistribuicaoCurricular(358, 513, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
            CriaMatrizEDistribuicaoCurricular(358, 514, 0, "Tecnológica", "Tecnologias Específicas", 240, MC)
            CriaMatrizEDistribuicaoCurricular(358, 515, 0, "Tecnológica", "Tecnologias Específicas", 215, MC)
        End If

        ' Curriculum 359 has the same subject list as 358, including the repeated 13 to 16 with
        ' 24, but with far smaller hours. Sociocultural is 45 + 4 × 45 + 21 + 21 + 30 + 30 = 327.
        If CriaCurriculosCEF("Manutenção Hoteleira", "Operador/a de Manutenção Hoteleira", 26, 359, 17, 811302, 1, 0) Then
            Dim MC As New List(Of Double)

            CriaMatrizEDistribuicaoCurricular(359, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(359, 13, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(359, 14, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(359, 15, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(359, 16, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(359, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, MC)
            CriaMatrizEDistribuicaoCurricular(359, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            CriaMatrizEDistribuicaoCurricular(359, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(359, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            ' Cientifica for 359 is 45 + 4 × 21 = 129, so the hours passed sum to 327 + 129 + 890
            ' = 1346.
            CriaMatrizEDistribuicaoCurricular(359, 65, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(359, 13, 24, "Cientifica", "Ciências Aplicadas", 21, MC)
            CriaMatrizEDistribuicaoCurricular(359, 14, 24, "Cientifica", "Ciências Aplicadas", 21, MC)
            CriaMatrizEDistribuicaoCurricular(359, 15, 24, "Cientifica", "Ciências Aplicadas", 21, MC)
            CriaMatrizEDistribuicaoCurricular(359, 16, 24, "Cientifica", "Ciências Aplicadas", 21, MC)
            CriaMatrizEDistribuicaoCurricular(359, 512, 0, "Tecnológica", "Tecnologias Específicas", 210, MC)
            CriaMatrizEDistribuicaoCurricular(359, 513, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
            CriaMatrizEDistribuicaoCurricular(359, 514, 0, "Tecnológica", "Tecnologias Específicas", 240, MC)
            CriaMatrizEDistribuicaoCurricular(359, 515, 0, "Tecnológica", "Tecnologias Específicas", 215, MC)
        End If

        ' This block follows the layout of 354 rather than 356 to 359. It uses subjects 168 and
        ' 340 where those use 4 and 72, and it passes 2 as the seventh argument.
        If CriaCurriculosCEF("Manutenção Hoteleira", "Operador/a de Manutenção Hoteleira", 26, 360, 27, 811302, 2, 0) Then
            Dim MC As New List(Of Double)

            ' Sociocultural for 360 is 192 + 4 × 96 + 21 + 21 + 30 + 90 = 738. It matches 354 row
            ' for row, except that subjects 13 to 16 take 22 here instead of 21.
            CriaMatrizEDistribuicaoCurricular(360, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(360, 13, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(360, 14, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(360, 15, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(360, 16, 22, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(360, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            CriaMatrizEDistribuicaoCurricular(360, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            CriaMatrizEDistribuicaoCurricular(360, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(360, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, MC)
            ' Cientifica for 360 is 45 + 4 × 45 = 225, so this curriculum totals 738 + 225 + 890 =
            ' 1853 hours.
            CriaMatrizEDistribuicaoCurricular(360, 65, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(360, 13, 24, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(360, 14, 24, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(360, 15, 24, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(360, 16, 24, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(360, 512, 0, "Tecnológica", "Tecnologias Específicas", 210, MC)
            CriaMatrizEDistribuicaoCurricular(360, 513, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
            CriaMatrizEDistribuicaoCurricular(360, 514, 0, "Tecnológica", "Tecnologias Específicas", 240, MC)
            CriaMatrizEDistribuicaoCurricular(360, 515, 0, "Tecnológica", "Tecnologias Específicas", 215, MC)
        End If

        ' Registered before curricula 361 to 363, whose last Tecnológica row uses 516.
        CriaNovasDisciplinas(516, "Instalações ITED e ITUR - Generalidades", "I.T.E.D.", "ITED", 1)

        ' Curricula 361 to 363 share the course name, the title and the third argument 12. They
        ' are told apart by the id, the fifth argument (16, 17, 27) and the seventh (1, 1, 2).
        ' These are the same fifth and seventh pairs that 358, 359 and 360 use.
        If CriaCurriculosCEF("Electricidade de Instalações", "Electricista de Instalações", 12, 361, 16, 522301, 1, 0) Then
            Dim MC As New List(Of Double)

            CriaMatrizEDistribuicaoCurricular(361, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(361, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(361, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(361, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(361, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(361, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(361, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, MC)
            CriaMatrizEDistribuicaoCurricular(361, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(361, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, MC)
            ' Cientifica for 361 is 210 + 123 = 333. Here 123 hours go to subject 431 alone, where
            ' 358 gives 123 to each of subjects 13 to 16.
            CriaMatrizEDistribuicaoCurricular(361, 65, 0, "Cientifica", "Ciências Aplicadas", 210, MC)
            CriaMatrizEDistribuicaoCurricular(361, 431, 0, "Cientifica", "Ciências Aplicadas", 123, MC)
            ' Tecnológica for 361 to 363 is 375 + 225 + 225 = 825 hours over subjects 79, 80 and
            ' 516, the same in all three. Of these, only 516 is registered in this method.
            CriaMatrizEDistribuicaoCurricular(361, 79, 0, "Tecnológica", "Tecnologias Específicas", 375, MC)
            CriaMatrizEDistribuicaoCurricular(361, 80, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
            ' Total for 361 is 1374 + 333 + 825 = 2532 hours.
            CriaMatrizEDistribuicaoCurricular(361, 516, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
        End If

        ' Curriculum 362 repeats the Sociocultural values of 359 exactly, 327 hours. The only
        ' difference is that it passes 21 on subjects 13 to 16 where 359 passes 22.
        If CriaCurriculosCEF("Electricidade de Instalações", "Electricista de Instalações", 12, 362, 17, 522301, 1, 0) Then
            Dim MC As New List(Of Double)

            CriaMatrizEDistribuicaoCurricular(362, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(362, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(362, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(362, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(362, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(362, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, MC)
            CriaMatrizEDistribuicaoCurricular(362, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            CriaMatrizEDistribuicaoCurricular(362, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(362, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            ' Cientifica for 362 is 45 + 21 = 66. That gives 327 + 66 + 825 = 1218 hours, the
            ' smallest total of any curriculum in this method.
            CriaMatrizEDistribuicaoCurricular(362, 65, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(362, 431, 0, "Cientifica", "Ciências Aplicadas", 21, MC)
            CriaMatrizEDistribuicaoCurricular(362, 79, 0, "Tecnológica", "Tecnologias Específicas", 375, MC)
            CriaMatrizEDistribuicaoCurricular(362, 80, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
            CriaMatrizEDistribuicaoCurricular(362, 516, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
        End If

        ' Like 354 and 360, this block passes 27 and 2 and opens with subject 168. Its
        ' Sociocultural rows match those of 354 exactly, 738 hours, including 21 on subjects 13 to
        ' 16.
        If CriaCurriculosCEF("Electricidade de Instalações", "Electricista de Instalações", 12, 363, 27, 522301, 2, 0) Then
            Dim MC As New List(Of Double)

            CriaMatrizEDistribuicaoCurricular(363, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(363, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(363, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(363, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(363, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(363, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            CriaMatrizEDistribuicaoCurricular(363, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            CriaMatrizEDistribuicaoCurricular(363, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(363, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, MC)
            ' Cientifica for 363 uses the same two subjects and hours as 354, 45 + 45 = 90.
            ' Curriculum 363 therefore totals 738 + 90 + 825 = 1653.
            CriaMatrizEDistribuicaoCurricular(363, 65, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(363, 431, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(363, 79, 0, "Tecnológica", "Tecnologias Específicas", 375, MC)
            CriaMatrizEDistribuicaoCurricular(363, 80, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
            CriaMatrizEDistribuicaoCurricular(363, 516, 0, "Tecnológica", "Tecnologias Específicas", 225, MC)
        End If

        ' Subjects 517 to 520 must stay ahead of curricula 364 to 366. Each of those gives them
        ' 360, 315, 315 and 210 hours, 1200 in total.
        CriaNovasDisciplinas(517, "Construções Metalomecânicas", "C.M.", "CM", 1)

        CriaNovasDisciplinas(518, "Diagnóstico e Reparação de Avarias Eléctricas e Mecânicas", "D.R.A.E.M.", "DRAEM", 1)

        ' The fourth argument is the third with its dots removed, here I.E.A.C.S.E.I. becoming
        ' IEACSEI. Every registration in this file passes 1 as the last argument.
        CriaNovasDisciplinas(519, "Instalação, Ensaio e Arranque de Componentes e Sub-Conjuntos de Equipamentos Industriais", "I.E.A.C.S.E.I.", "IEACSEI", 1)

        CriaNovasDisciplinas(520, "Manutenção de Equipamentos Industriais", "M.E.I.", "MEI", 1)

        ' Curricula 364 to 366 share the third argument 11 and the seventh argument 2. They differ
        ' in the fifth argument, 25, 23 and 24, and are registered in that order, not sorted by
        ' it.
        If CriaCurriculosCEF("Manutenção Industrial (Mecatrónica)", "Técnico/a de Manutenção Industrial (Mecatrónica)", 11, 364, 25, 521317, 2, 0) Then
            Dim MC As New List(Of Double)

            ' Sociocultural for 364 is 90 + 4 × 90 + 45 + 45 + 30 + 90 = 660 hours.
            CriaMatrizEDistribuicaoCurricular(364, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, MC)
            CriaMatrizEDistribuicaoCurricular(364, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, MC)
            CriaMatrizEDistribuicaoCurricular(364, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, MC)
            CriaMatrizEDistribuicaoCurricular(364, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, MC)
            CriaMatrizEDistribuicaoCurricular(364, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, MC)
            CriaMatrizEDistribuicaoCurricular(364, 340, 0, "Sociocultural", "Cidadania e Sociedade", 45, MC)
            CriaMatrizEDistribuicaoCurricular(364, 71, 0, "Sociocultural", "Cidadania e Sociedade", 45, MC)
            CriaMatrizEDistribuicaoCurricular(364, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(364, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, MC)
            ' Cientifica for 364 is three rows, 90 + 45 + 45 = 180. This is the only curriculum
            ' here that lists subject 426. The total is 660 + 180 + 1200 = 2040.
            CriaMatrizEDistribuicaoCurricular(364, 65, 0, "Cientifica", "Ciências Aplicadas", 90, MC)
            CriaMatrizEDistribuicaoCurricular(364, 431, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(364, 426, 0, "Cientifica", "Ciências Aplicadas", 45, MC)
            CriaMatrizEDistribuicaoCurricular(364, 517, 0, "Tecnológica", "Tecnologias Específicas", 360, MC)
            CriaMatrizEDistribuicaoCurricular(364, 518, 0, "Tecnológica", "Tecnologias Específicas", 315, MC)
            CriaMatrizEDistribuicaoCurricular(364, 519, 0, "Tecnológica", "Tecnologias Específicas", 315, MC)
            CriaMatrizEDistribuicaoCurricular(364, 520, 0, "Tecnológica", "Tecnologias Específicas", 210, MC)
        End If

        If CriaCurriculosCEF("Manutenção Industrial (Mecatrónica)", "Técnico/a de Manutenção Industrial (Mecatrónica)", 11, 365, 23, 521317, 2, 0) Then
            Dim MC As New List(Of Double)

            ' Sociocultural for 365 matches 354, 360 and 363 value for value: 738 hours.
            CriaMatrizEDistribuicaoCurricular(365, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, MC)
            CriaMatrizEDistribuicaoCurricular(365, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(365, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(365, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(365, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, MC)
            CriaMatrizEDistribuicaoCurricular(365, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            CriaMatrizEDistribuicaoCurricular(365, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, MC)
            CriaMatrizEDistribuicaoCurricular(365, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(365, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, MC)
            ' Cientifica for 365 is 192 + 96 + 96 = 384, and subject 341 appears only in this
            ' curriculum. The total is 738 + 384 + 1200 = 2322.
            CriaMatrizEDistribuicaoCurricular(365, 65, 0, "Cientifica", "Ciências Aplicadas", 192, MC)
            CriaMatrizEDistribuicaoCurricular(365, 431, 0, "Cientifica", "Ciências Aplicadas", 96, MC)
            CriaMatrizEDistribuicaoCurricular(365, 341, 0, "Cientifica", "Ciências Aplicadas", 96, MC)
            CriaMatrizEDistribuicaoCurricular(365, 517, 0, "Tecnológica", "Tecnologias Específicas", 360, MC)
            CriaMatrizEDistribuicaoCurricular(365, 518, 0, "Tecnológica", "Tecnologias Específicas", 315, MC)
            CriaMatrizEDistribuicaoCurricular(365, 519, 0, "Tecnológica", "Tecnologias Específicas", 315, MC)
            CriaMatrizEDistribuicaoCurricular(365, 520, 0, "Tecnológica", "Tecnologias Específicas", 210, MC)
        End If

        ' Unlike 364 and 365, this curriculum has no rows for subjects 13 to 16 or 71. Its
        ' Sociocultural area is four rows: 45 + 30 + 30 + 45 = 150 hours.
        If CriaCurriculosCEF("Manutenção Industrial (Mecatrónica)", "Técnico/a de Manutenção Industrial (Mecatrónica)", 11, 366, 24, 521317, 2, 0) Then
            Dim MC As New List(Of Double)

            ' Subject 340 takes 30 hours in this curriculum. The other blocks that list it give it
            ' 21 or 45.
            CriaMatrizEDistribuicaoCurricular(366, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, MC)
            CriaMatrizEDistribuicaoCurricular(366, 340, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(366, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, MC)
            CriaMatrizEDistribuicaoCurricular(366, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, MC)
            ' Cientifica for 366 is 90 + 90 = 180, the same sum as 364 from one row fewer. The
            ' total is 150 + 180 + 1200 = 1530.
            CriaMatrizEDistribuicaoCurricular(366, 65, 0, "Cientifica", "Ciências Aplicadas", 90, MC)
            CriaMatrizEDistribuicaoCurricular(366, 431, 0, "Cientifica", "Ciências Aplicadas", 90, MC)
            CriaMatrizEDistribuicaoCurricular(366, 517, 0, "Tecnológica", "Tecnologias Específicas", 360, MC)
            CriaMatrizEDistribuicaoCurricular(366, 518, 0, "Tecnológica", "Tecnologias Específicas", 315, MC)
            CriaMatrizEDistribuicaoCurricular(366, 519, 0, "Tecnológica", "Tecnologias Específicas", 315, MC)
            CriaMatrizEDistribuicaoCurricular(366, 520, 0, "Tecnológica", "Tecnologias Específicas", 210, MC)
        End If

    End Sub
#End Region

#Region "Criação nova disciplina versão 1.0.0.6"
    ''' <summary>
    ''' Registers subjects 521 and 522, then primary-school curriculum 367. Its rows give hours as
    ''' four-value arrays instead of a single total.
    ''' </summary>
    Public Sub Actualiza_2013_08_02_14_50_00()
        ' Subjects 521 and 522 are registered first because curriculum 367 lists both.
        CriaNovasDisciplinas(521, "Expressões Artísticas e Físico-Motoras", "E.A.F.M.", "EAFM", 1)

        ' The ids registered in this file form one unbroken run, 512 to 522. Ids 512 to 520 are
        ' registered in the earlier method and 521 and 522 here.
        CriaNovasDisciplinas(522, "Oferta Complementar", "O.C.", "OC", 1)

        ' The rows are written only when this returns True. Unlike the CEF blocks, no list is
        ' declared here; each row builds its own array.
        If CriaCurriculoOficial("1º Ciclo Ensino Básico", "Decreto Lei Nº 91/2013", CInt(TipoLectivoEnum.EnsinoBasico1Ciclo), 5, 367, False, 1) Then
            ' Primary-school rows pass empty area names and 0 as the total, and carry their hours
            ' in the array instead. Each of the four positions sums to 7 + 7 + 3 + 3 + 1.5 + 1 + 1
            ' = 23.5.
            CriaMatrizEDistribuicaoCurricular(367, 168, 0, String.Empty, String.Empty, 0, New Double() {7, 7, 7, 7})
            ' Of the seven subject ids in this block, only 521 and 522 are created above. The
            ' others, 168, 5, 6, 381 and 12, are used as they stand.
            CriaMatrizEDistribuicaoCurricular(367, 5, 0, String.Empty, String.Empty, 0, New Double() {7, 7, 7, 7})
            CriaMatrizEDistribuicaoCurricular(367, 6, 0, String.Empty, String.Empty, 0, New Double() {3, 3, 3, 3})
            ' Subject 521 takes 3 hours in each position, the same as subject 6 on the line
            ' before.
            CriaMatrizEDistribuicaoCurricular(367, 521, 0, String.Empty, String.Empty, 0, New Double() {3, 3, 3, 3})
            ' The arrays are Double because this row carries 1.5 in each position.
            CriaMatrizEDistribuicaoCurricular(367, 381, 0, String.Empty, String.Empty, 0, New Double() {1.5, 1.5, 1.5, 1.5})
            CriaMatrizEDistribuicaoCurricular(367, 522, 0, String.Empty, String.Empty, 0, New Double() {1, 1, 1, 1})
            ' Every row in this block repeats one value across all four positions, so the four
            ' positions of curriculum 367 end up identical.
            CriaMatrizEDistribuicaoCurricular(367, 12, 0, String.Empty, String.Empty, 0, New Double() {1, 1, 1, 1})
        End If
    End Sub
#End Region

#End Region

#End Region

End Class
End Namespace
