Imports System.Data.SqlClient
Imports SubSonic
Imports InovarMais.Avaliacoes.Enumeradores
Imports InovarMais.Core
Imports LorroTix.EntidadesModelo
Imports ServiceStack.OrmLite

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Adds subjects 151 to 166 and then twenty curricula, ids 115 to 134, each followed by its
    ''' matrix rows. It returns True when all calls succeed and False after logging the first
    ''' exception. The call order follows the data: subjects come before the curricula that use
    ''' them, and each curriculum comes before its own rows.
    ''' </summary>
    Private Function Actualiza_2010_11_12_11_56_00() As Boolean
        ' One Try covers every call in the step, so the first exception skips all later subjects,
        ' curricula and matrix rows and goes straight to the Catch. This method opens no
        ' transaction of its own. Whether rows written before the failure stay in the database
        ' depends on the helpers it calls.
        Try
            ' The sixteen subjects, ids 151 to 166, are created before any curriculum because the
            ' matrix rows further down name them by these ids. Bar service uses 151 to 153,
            ' machine tools 154 to 158, electromechanics 159 to 163 and gardening 164 to 166.
            ' Changing an id here means changing every matrix row that carries it.
            CriaNovasDisciplinas(151, "Serviço de Bar na Restauração", "S.B.R.", "SBR", 1)
            ' Each subject call passes a full name, a dotted short form, the same short form
            ' without dots and 1 as the last argument. All sixteen calls in the step pass 1 there,
            ' and each id from 151 to 166 is created by exactly one call, in rising order.
            CriaNovasDisciplinas(152, "Cafetaria e Serviços Especiais na Restauração e Hotelaria", "C.S.E.R.H.", "CSERH", 1)
            ' Id 153 shares its first initials with 151: S.B.R. is a prefix of S.B.R.H. The short
            ' forms alone therefore do not keep the bar subjects apart. The matrix rows further
            ' down refer to each subject only by its id.
            CriaNovasDisciplinas(153, "Serviço de Bebidas na Restauração e Hotelaria", "S.B.R.H.", "SBRH", 1)
            ' Subjects 154 to 157 form the technological part of both the machine tool and the CNC
            ' matrices, with 285, 195, 240 and 210 hours. Their rows therefore appear in eight
            ' blocks, ids 123 to 130, and an hour change for one of them has to be repeated in all
            ' eight to keep the blocks alike.
            CriaNovasDisciplinas(154, "Trabalhos de Bancada e Máquinas Ferramenta", "T.B.M.F.", "TBMF", 1)
            CriaNovasDisciplinas(155, "Maquinagem de Peças em Tornos e Fresadoras", "M.P.T.F.", "MPTF", 1)
            CriaNovasDisciplinas(156, "Maquinagem de Conjuntos em Tornos e Fresadoras", "M.C.T.F.", "MCTF", 1)
            ' Here the undotted form ends in a C that has no matching initial in the dotted form
            ' M.P.D.A.T.F.R. In the other fifteen calls the undotted form is exactly the dotted
            ' one with its dots taken out, so neither form can be rebuilt from the other for every
            ' subject.
            CriaNovasDisciplinas(157, "Maquinagem de Peças com Dispositivos Auxiliares/Torneamento, Fresagem e Rectificação CNC", "M.P.D.A.T.F.R.", "MPDATFRC", 1)
            ' Subject 158 is named only by the four CNC blocks, ids 127 to 130. In each of them it
            ' sits at order 16 with 255 hours.
            CriaNovasDisciplinas(158, "Maquinação em Máquinas Ferramenta CNC", "M.M.F.C.", "MMFC", 1)
            ' Subjects 159 to 163 appear only in the electromechanics blocks, ids 119 to 122. They
            ' sit at orders 12 to 16 in the same order as their ids.
            CriaNovasDisciplinas(159, "Instalações de Baixa Tensão de Órgãos de Protecção e de Instrumentos de Medida", "I.B.T.O.P.I.M.", "IBTOPIM", 1)
            CriaNovasDisciplinas(160, "Automação - Instalação, Montagem e Ensaio", "A.I.M.E.", "AIME", 1)
            CriaNovasDisciplinas(161, "Equipamentos Electromecânicos e Electrónicos", "E.E.E.", "EEE", 1)
            CriaNovasDisciplinas(162, "Controlo e Sinalização - Instalação e Ensaio", "C.S.I.E.", "CSIE", 1)
            CriaNovasDisciplinas(163, "Manutenção de Sistemas Eléctricos, Electromecânicos e Electrónicos", "M.S.E.E.E.", "MSEEE", 1)
            ' Subjects 164 to 166 appear only in the gardening blocks, ids 131 to 134. They sit at
            ' orders 12 to 14 with 325, 250 and 275 hours.
            CriaNovasDisciplinas(164, "Manutenção de Jardins e Relvados", "M.J.R.", "MJR", 1)
            CriaNovasDisciplinas(165, "Infra-Estruturas Básicas e Paisagísticas de Jardins", "I.B.P.J.", "IBPJ", 1)
            ' With this call all sixteen new subject ids exist. The rest of the Try is 20
            ' curriculum calls and 326 matrix calls: 66 for bar, 68 for electromechanics, 64 for
            ' machine tools, 68 for CNC and 60 for gardening. Counting these subject calls, that
            ' makes 362 calls, and any one of them can end the step at the Catch.
            CriaNovasDisciplinas(166, "Instalação de Jardins e Relvados", "I.J.R.", "IJR", 1)

            ' Each course block is one curriculum call followed by its matrix rows. The fourth
            ' argument, 115 here, is repeated as the first argument of every row in the block, so
            ' the two must change together. The marker line below reads as the third argument and
            ' the fifth less ten: 26 and 14 give '26-4. Ids 115 to 134 run without gaps across the
            ' twenty blocks of this step.
            CriaCurriculosCEFAntesVersao2010104("Serviço de Bar", "Empregado/a de Bar (Barmen / Barmaid)", 26, 115, 14, 811305, 0)
            '26-4
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            ' Rows 2 to 5 name subjects 13, 14, 15 and 16. Rows for those four subjects are the
            ' only ones in the step with 21 in the sixth argument; every other row passes 0. In
            ' this block the Sociocultural hours add to 288 + 4 × 96 + 96 + 192 + 30 + 192 = 1182.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            ' Orders 2 to 5 step up by one as the subject id steps from 13 to 16. All four rows
            ' carry the same component, the same area and the same hours, 96 each in blocks
            ' created with 14.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            ' Subject 4 at order 1 and subjects 13 to 16 give the 'Línguas, Cultura e Comunicação'
            ' area of this block 288 + 4 × 96 = 672 hours. Subject 71 at the next order adds its
            ' 96, for 768 in that area.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            ' Subject 71 follows the fifth curriculum argument: 96, 45, 96 and 21 hours for blocks
            ' created with 14, 15, 16 and 17. It keeps that pattern in every course.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            ' Order 7 opens the 'Cidadania e Sociedade' rows, which are subjects 72, 73 and 20 at
            ' orders 7 to 9. In blocks created with 14 they add to 192 + 30 + 192 = 414. That is
            ' the remainder of the 1182 Sociocultural hours after the 768 of the first area.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            ' Subject 73 is given 30 hours in every block of the step, whatever the fifth
            ' curriculum argument.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            ' Subject 20 goes 192, 45, 96 and 30 across blocks created with 14 to 17. Subject 72
            ' goes 192, 90, 192 and 21.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            ' In blocks created with 14 the two Cientifica rows add to 190 + 98 = 288 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            ' Bar blocks created with 14 and 15 use subject 17 at order 11. The electromechanics,
            ' machine tool, CNC and gardening blocks created with 14 and 15 use 66 there instead.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 11, 17, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' The three Tecnológica rows are identical in all four bar blocks: 325 + 225 + 300 =
            ' 850 hours over subjects 151 to 153.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 12, 151, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 13, 152, "Tecnológica", "Tecnologias Específicas", 0, 225)
            ' Counting the Prática row that follows, block 115 totals 1182 + 288 + 850 + 210 =
            ' 2530 hours over 15 rows.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 14, 153, "Tecnológica", "Tecnologias Específicas", 0, 300)
            ' Every block ends with subject 78 under Prática at 210 hours, on the last order
            ' number of the block. That is order 15 here, 18 in the bar blocks created with 16 and
            ' 17, and 17 in the CNC blocks. The order numbers in each block run from 1 without
            ' gaps, so a row inserted before this one pushes it up by one.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(115, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Blocks created with 15 carry the same subjects as the block created with 14 before
            ' them, with fewer hours outside the technological and practical rows. Sociocultural
            ' adds to 90 + 4 × 45 + 45 + 90 + 30 + 45 = 480 and Cientifica to 45 + 45 = 90, while
            ' Tecnológica and Prática keep their hours.
            CriaCurriculosCEFAntesVersao2010104("Serviço de Bar", "Empregado/a de Bar (Barmen / Barmaid)", 26, 116, 15, 811305, 0)
            '26-5
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            ' Block 116 keeps the order numbers and subject ids of block 115 row for row. The only
            ' argument that differs is the last one, and even that stays the same for subject 73
            ' and for the Tecnológica and Prática rows.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            ' Subjects 13 to 16 fall from 96 to 45 hours each here, so together they give 180. The
            ' 'Línguas, Cultura e Comunicação' area adds to 90 + 180 + 45 = 315.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            ' The 'Cidadania e Sociedade' rows add to 90 + 30 + 45 = 165 in blocks created with
            ' 15. With the 315 of the language area, that gives the 480 Sociocultural hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            ' Subject 65 follows the fifth curriculum argument with 190, 45, 210 and 45 hours for
            ' 14, 15, 16 and 17. These values are the same in all five courses of the step. Every
            ' Cientifica row is spelled without an accent, while Tecnológica and Prática carry
            ' theirs.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Subject 17 is used only in bar blocks 115 and 116, at order 11 with 98 and 45 hours.
            ' No other block of the step names it.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 11, 17, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 12, 151, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 13, 152, "Tecnológica", "Tecnologias Específicas", 0, 225)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 14, 153, "Tecnológica", "Tecnologias Específicas", 0, 300)
            ' Block 116 totals 480 + 90 + 850 + 210 = 1630 hours. That is 900 fewer than block
            ' 115, and all of the difference comes from the Sociocultural and Cientifica rows: 702
            ' + 198 = 900.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(116, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Blocks created with 16 raise Sociocultural to 192 + 4 × 192 + 96 + 192 + 30 + 96 =
            ' 1374 and give subject 65 210 hours. In the bar course this block has 18 rows, not
            ' 15.
            CriaCurriculosCEFAntesVersao2010104("Serviço de Bar", "Empregado/a de Bar (Barmen / Barmaid)", 26, 117, 16, 811305, 0)
            '26-6
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            ' Subject 4 at order 1 follows the fifth argument as well: 288, 90, 192 and 45 for 14
            ' to 17. In blocks created with 16 and 17, subjects 13 to 16 carry the same hours as
            ' subject 4. In blocks created with 14 and 15 they carry a third and a half of it (96
            ' of 288, 45 of 90).
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            ' Subject 71 gets half of subject 4's 192 here, 96. The 'Línguas, Cultura e
            ' Comunicação' area therefore adds to 192 + 4 × 192 + 96 = 1056.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            ' The Cidadania rows of this block add to 192 + 30 + 96 = 318. With the 1056 of the
            ' language area, that gives the 1374 Sociocultural hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            ' At 210, subject 65 has its largest value in the step. It is the only Cientifica
            ' subject shared by all twenty blocks, always at order 10.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' In the bar blocks created with 16 and 17, subjects 13 to 16 appear a second time,
            ' now as Cientifica rows at orders 11 to 14, again with 21 in the sixth argument. Here
            ' they add 4 × 123 = 492 hours, so the Cientifica rows total 210 + 492 = 702. Because
            ' the same subjects already sit at orders 2 to 5, a subject id alone does not single
            ' out a row in these blocks; the order number does.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 11, 13, "Cientifica", "Ciências Aplicadas", 21, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 12, 14, "Cientifica", "Ciências Aplicadas", 21, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 13, 15, "Cientifica", "Ciências Aplicadas", 21, 123)
            ' The first copies of subjects 13 to 16, at orders 2 to 5, sit under Sociocultural and
            ' 'Línguas, Cultura e Comunicação' with 192 hours each. These second copies sit under
            ' Cientifica and 'Ciências Aplicadas' with 123 each. Both sets pass 21 in the sixth
            ' argument.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 14, 16, "Cientifica", "Ciências Aplicadas", 21, 123)
            ' The four repeated rows come before it, so subject 151 moves from order 12 to order
            ' 15. The technological hours are still 325, 225 and 300.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 15, 151, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 16, 152, "Tecnológica", "Tecnologias Específicas", 0, 225)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 17, 153, "Tecnológica", "Tecnologias Específicas", 0, 300)
            ' Order 18 closes the block, so block 117 has 18 rows. It totals 1374 + 702 + 850 +
            ' 210 = 3136 hours, the largest of the twenty blocks in the step.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(117, 18, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Blocks created with 17 have the smallest hours outside the technological and
            ' practical rows. Sociocultural adds to 45 + 4 × 45 + 21 + 21 + 30 + 30 = 327.
            CriaCurriculosCEFAntesVersao2010104("Serviço de Bar", "Empregado/a de Bar (Barmen / Barmaid)", 26, 118, 17, 811305, 0)
            '26-7
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            ' Block 118 reuses the subjects and orders of block 117 row for row. Only the hours
            ' outside the Tecnológica and Prática rows differ, and subject 73 again stays at 30.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            ' Subjects 71 and 72 fall to 21 hours each in blocks created with 17, below subject
            ' 73's 30. In every other kind of block, subject 73 is the smallest Sociocultural row.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            ' The Cidadania rows add to 21 + 30 + 30 = 81 and the language rows to 45 + 4 × 45 +
            ' 21 = 246. Together they make the 327 Sociocultural hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            ' Subject 65 drops back to 45 here, the same value it has in blocks created with 15.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Here the repeated subjects 13 to 16 take 21 hours each, so Cientifica adds to 45 + 4
            ' × 21 = 129.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 11, 13, "Cientifica", "Ciências Aplicadas", 21, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 12, 14, "Cientifica", "Ciências Aplicadas", 21, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 13, 15, "Cientifica", "Ciências Aplicadas", 21, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 14, 16, "Cientifica", "Ciências Aplicadas", 21, 21)
            ' Subject 151 is again at order 15, behind the four repeated Cientifica rows. The bar
            ' blocks created with 16 and 17 therefore share one order layout.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 15, 151, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 16, 152, "Tecnológica", "Tecnologias Específicas", 0, 225)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 17, 153, "Tecnológica", "Tecnologias Específicas", 0, 300)
            ' Block 118 totals 327 + 129 + 850 + 210 = 1516 hours over 18 rows. Across the four
            ' bar blocks, the totals run 2530, 1630, 3136 and 1516.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(118, 18, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' The electromechanics blocks, ids 119 to 122, share the third argument 11 with the
            ' machine tool and CNC blocks. Their marker lines '11-4 to '11-7 therefore repeat
            ' those of the later blocks, and only the curriculum id tells them apart.
            CriaCurriculosCEFAntesVersao2010104("Electromecânica de Equipamentos Industriais", "Electromecânico/a de Equipamentos Industriais", 11, 119, 14, 521303, 0)
            '11-4
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            ' Block 119 copies orders 1 to 10 of bar block 115 exactly, subject by subject and
            ' hour by hour. The two courses first differ at order 11, and there only in the
            ' subject id.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            ' Subject 66 takes the 98 hours that subject 17 takes at the same order in the bar
            ' course. The Cientifica total therefore stays at 190 + 98 = 288.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' The five technological subjects 159 to 163 add to 140 + 140 + 350 + 110 + 150 = 890
            ' hours in every electromechanics block.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 12, 159, "Tecnológica", "Tecnologias Específicas", 0, 140)
            ' The technological orders 12 to 16 follow the subject ids 159 to 163 in order. A
            ' sixth technological row placed before the internship would push the internship from
            ' order 17 to order 18.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 13, 160, "Tecnológica", "Tecnologias Específicas", 0, 140)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 14, 161, "Tecnológica", "Tecnologias Específicas", 0, 350)
            ' At 350 hours, subject 161 is the largest single technological row of the step.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 15, 162, "Tecnológica", "Tecnologias Específicas", 0, 110)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 16, 163, "Tecnológica", "Tecnologias Específicas", 0, 150)
            ' Block 119 totals 1182 + 288 + 890 + 210 = 2570 hours over 17 rows.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(119, 17, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 120 mirrors bar block 116 in every row outside Tecnológica and Prática except
            ' order 11. There subject 66 replaces subject 17, with the same 45 hours.
            CriaCurriculosCEFAntesVersao2010104("Electromecânica de Equipamentos Industriais", "Electromecânico/a de Equipamentos Industriais", 11, 120, 15, 521303, 0)
            '11-5
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Cientifica here adds to 45 + 45 = 90, as it does in every block created with 15.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 12, 159, "Tecnológica", "Tecnologias Específicas", 0, 140)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 13, 160, "Tecnológica", "Tecnologias Específicas", 0, 140)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 14, 161, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 15, 162, "Tecnológica", "Tecnologias Específicas", 0, 110)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 16, 163, "Tecnológica", "Tecnologias Específicas", 0, 150)
            ' Block 120 totals 480 + 90 + 890 + 210 = 1670 hours. That is 900 fewer than block
            ' 119, the same drop as between bar blocks 115 and 116.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(120, 17, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Every curriculum call in the step passes 0 as its seventh argument. Within one
            ' course the area name, the profession name and the third and sixth arguments stay the
            ' same. Only the id and the fifth argument change from block to block.
            CriaCurriculosCEFAntesVersao2010104("Electromecânica de Equipamentos Industriais", "Electromecânico/a de Equipamentos Industriais", 11, 121, 16, 521303, 0)
            '11-6
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            ' Unlike bar block 117, this block lists subjects 13 to 16 only once, at orders 2 to 5
            ' with 192 hours each.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Outside the bar course, blocks created with 16 and 17 have a single second
            ' Cientifica row, subject 32 here at 123 hours, where the bar course lists subjects 13
            ' to 16 again. This block therefore keeps 17 rows and Cientifica adds to 210 + 123 =
            ' 333.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            ' The technological rows start at order 12, three places earlier than the 15 of bar
            ' block 117. The reason is that one Cientifica row follows subject 65 here instead of
            ' four.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 12, 159, "Tecnológica", "Tecnologias Específicas", 0, 140)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 13, 160, "Tecnológica", "Tecnologias Específicas", 0, 140)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 14, 161, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 15, 162, "Tecnológica", "Tecnologias Específicas", 0, 110)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 16, 163, "Tecnológica", "Tecnologias Específicas", 0, 150)
            ' Block 121 totals 1374 + 333 + 890 + 210 = 2807 hours over 17 rows.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(121, 17, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 122 keeps the 17-row layout of blocks 119 to 121. Within the electromechanics
            ' course, every subject that appears keeps its order number in all four blocks.
            CriaCurriculosCEFAntesVersao2010104("Electromecânica de Equipamentos Industriais", "Electromecânico/a de Equipamentos Industriais", 11, 122, 17, 521303, 0)
            '11-7
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            ' Subjects 71 and 72 each get 21 hours here, as they do in every block created with
            ' 17.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Subject 32 gets 21 hours here, after the 123 it has in block 121. Cientifica
            ' therefore adds to 45 + 21 = 66.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 12, 159, "Tecnológica", "Tecnologias Específicas", 0, 140)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 13, 160, "Tecnológica", "Tecnologias Específicas", 0, 140)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 14, 161, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 15, 162, "Tecnológica", "Tecnologias Específicas", 0, 110)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 16, 163, "Tecnológica", "Tecnologias Específicas", 0, 150)
            ' Block 122 totals 327 + 66 + 890 + 210 = 1493 hours. The electromechanics totals run
            ' 2570, 1670, 2807 and 1493.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(122, 17, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Machine tool blocks, ids 123 to 126, use subjects 154 to 157 and have 16 rows.
            ' Subject 158 is not part of them.
            CriaCurriculosCEFAntesVersao2010104("Máquinas Ferramenta", "Operador/a de Máquinas Ferramenta", 11, 123, 14, 521308, 0)
            '11-4
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            ' Orders 1 to 11 of block 123 match those of electromechanics block 119 exactly,
            ' subject 66 at order 11 included. Only the technological rows differ.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' Technological hours add to 285 + 195 + 240 + 210 = 930, the same in all machine tool
            ' and CNC blocks.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 12, 154, "Tecnológica", "Tecnologias Específicas", 0, 285)
            ' At 195 hours, subject 155 is the smallest of the four machine tool subjects. Their
            ' rows still follow id order, 154 to 157, not hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 13, 155, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 14, 156, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 15, 157, "Tecnológica", "Tecnologias Específicas", 0, 210)
            ' With four technological rows, the internship falls on order 16. Block 123 totals
            ' 1182 + 288 + 930 + 210 = 2610 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(123, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 124 repeats block 123 with the hours of a block created with 15. Its 16 rows
            ' keep the same subjects and orders.
            CriaCurriculosCEFAntesVersao2010104("Máquinas Ferramenta", "Operador/a de Máquinas Ferramenta", 11, 124, 15, 521308, 0)
            '11-5
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Subject 66 takes 45 hours at order 11, as in electromechanics block 120, so the
            ' Cientifica total is 90.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 12, 154, "Tecnológica", "Tecnologias Específicas", 0, 285)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 13, 155, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 14, 156, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 15, 157, "Tecnológica", "Tecnologias Específicas", 0, 210)
            ' Block 124 totals 480 + 90 + 930 + 210 = 1710 hours. That is again 900 fewer than the
            ' block created with 14 before it.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(124, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 125 switches order 11 to subject 32. Every block created with 16 or 17 in the
            ' electromechanics, machine tool and CNC courses does the same. The gardening blocks
            ' use subject 31 there.
            CriaCurriculosCEFAntesVersao2010104("Máquinas Ferramenta", "Operador/a de Máquinas Ferramenta", 11, 125, 16, 521308, 0)
            '11-6
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Subject 32 takes 123 hours, so Cientifica adds to 210 + 123 = 333, as in block 121.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 12, 154, "Tecnológica", "Tecnologias Específicas", 0, 285)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 13, 155, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 14, 156, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 15, 157, "Tecnológica", "Tecnologias Específicas", 0, 210)
            ' Block 125 totals 1374 + 333 + 930 + 210 = 2847 hours over 16 rows.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(125, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 126 is the last machine tool block. The CNC blocks that follow repeat its
            ' curriculum arguments apart from the id and the profession name.
            CriaCurriculosCEFAntesVersao2010104("Máquinas Ferramenta", "Operador/a de Máquinas Ferramenta", 11, 126, 17, 521308, 0)
            '11-7
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            ' Subject 72 at 21, subject 73 at 30 and subject 20 at 30 make the Cidadania total 81,
            ' as in the other blocks created with 17.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Subject 32 drops to 21 hours here, giving Cientifica 45 + 21 = 66.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 12, 154, "Tecnológica", "Tecnologias Específicas", 0, 285)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 13, 155, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 14, 156, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 15, 157, "Tecnológica", "Tecnologias Específicas", 0, 210)
            ' Block 126 totals 327 + 66 + 930 + 210 = 1533 hours. The machine tool totals run
            ' 2610, 1710, 2847 and 1533.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(126, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' The CNC course repeats the area name, the third argument 11 and the sixth argument
            ' 521308 of the machine tool blocks above. Only the profession name, the ids 127 to
            ' 130 and the extra subject 158 set it apart.
            CriaCurriculosCEFAntesVersao2010104("Máquinas Ferramenta", "Operador/a de Máquinas Ferramenta CNC", 11, 127, 14, 521308, 0)
            '11-4
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            ' Orders 1 to 15 of block 127 match block 123 row for row, including the four
            ' technological rows for subjects 154 to 157.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 12, 154, "Tecnológica", "Tecnologias Específicas", 0, 285)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 13, 155, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 14, 156, "Tecnológica", "Tecnologias Específicas", 0, 240)
            ' Subject 157 keeps order 15 and 210 hours. Only the rows from order 16 on differ from
            ' the machine tool matrix.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 15, 157, "Tecnológica", "Tecnologias Específicas", 0, 210)
            ' Subject 158 at order 16 is the only difference from the machine tool matrix. It adds
            ' 255 hours, taking the technological total to 930 + 255 = 1185, and moves the
            ' internship to order 17.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 16, 158, "Tecnológica", "Tecnologias Específicas", 0, 255)
            ' Block 127 totals 1182 + 288 + 1185 + 210 = 2865 hours over 17 rows.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(127, 17, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 128 differs from machine tool block 124 only in its id, its profession name
            ' and the extra row for subject 158. Block 127 differs from block 123 in the same way.
            CriaCurriculosCEFAntesVersao2010104("Máquinas Ferramenta", "Operador/a de Máquinas Ferramenta CNC", 11, 128, 15, 521308, 0)
            '11-5
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 12, 154, "Tecnológica", "Tecnologias Específicas", 0, 285)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 13, 155, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 14, 156, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 15, 157, "Tecnológica", "Tecnologias Específicas", 0, 210)
            ' Subject 158 keeps 255 hours whatever the fifth curriculum argument. Every
            ' technological subject in the step keeps its hours across the blocks of its course in
            ' the same way.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 16, 158, "Tecnológica", "Tecnologias Específicas", 0, 255)
            ' Block 128 totals 480 + 90 + 1185 + 210 = 1965 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(128, 17, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 129 pairs with machine tool block 125 the same way block 127 pairs with block
            ' 123. Orders 1 to 15 are identical, and subject 158 follows at order 16.
            CriaCurriculosCEFAntesVersao2010104("Máquinas Ferramenta", "Operador/a de Máquinas Ferramenta CNC", 11, 129, 16, 521308, 0)
            '11-6
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 12, 154, "Tecnológica", "Tecnologias Específicas", 0, 285)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 13, 155, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 14, 156, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 15, 157, "Tecnológica", "Tecnologias Específicas", 0, 210)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 16, 158, "Tecnológica", "Tecnologias Específicas", 0, 255)
            ' Block 129 totals 1374 + 333 + 1185 + 210 = 3102 hours, second only to bar block 117.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(129, 17, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 130 is the last CNC block and pairs with machine tool block 126.
            CriaCurriculosCEFAntesVersao2010104("Máquinas Ferramenta", "Operador/a de Máquinas Ferramenta CNC", 11, 130, 17, 521308, 0)
            '11-7
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Subject 32 gives 21 hours here, so Cientifica adds to 45 + 21 = 66.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 12, 154, "Tecnológica", "Tecnologias Específicas", 0, 285)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 13, 155, "Tecnológica", "Tecnologias Específicas", 0, 195)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 14, 156, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 15, 157, "Tecnológica", "Tecnologias Específicas", 0, 210)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 16, 158, "Tecnológica", "Tecnologias Específicas", 0, 255)
            ' Block 130 totals 327 + 66 + 1185 + 210 = 1788 hours. The CNC totals run 2865, 1965,
            ' 3102 and 1788, each 255 above its machine tool twin.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(130, 17, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Gardening blocks use the third argument 22 and ids 131 to 134. Subjects 164 to 166
            ' form the technological part, with 325 + 250 + 275 = 850 hours.
            CriaCurriculosCEFAntesVersao2010104("Jardinagem e Espaços Verdes", "Operador/a de Jardinagem", 22, 131, 14, 622301, 0)
            '22-4
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            ' Block 131 matches electromechanics block 119 and machine tool block 123 in orders 1
            ' to 11, subject 66 included.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' The three gardening rows take orders 12 to 14, so the internship lands on order 15.
            ' That is the same position it has in bar blocks 115 and 116.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 12, 164, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 13, 165, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 14, 166, "Tecnológica", "Tecnologias Específicas", 0, 275)
            ' Block 131 totals 1182 + 288 + 850 + 210 = 2530 hours. That is the same total as bar
            ' block 115, though the technological subjects differ.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(131, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 132 repeats block 131 with the hours of a block created with 15.
            CriaCurriculosCEFAntesVersao2010104("Jardinagem e Espaços Verdes", "Operador/a de Jardinagem", 22, 132, 15, 622301, 0)
            '22-5
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Subject 66 again takes 45 hours at order 11, so Cientifica adds to 90.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 12, 164, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 13, 165, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 14, 166, "Tecnológica", "Tecnologias Específicas", 0, 275)
            ' Block 132 totals 480 + 90 + 850 + 210 = 1630 hours, equal to bar block 116.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(132, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 133 keeps 15 rows, three fewer than bar block 117, because one Cientifica row
            ' follows subject 65 instead of four.
            CriaCurriculosCEFAntesVersao2010104("Jardinagem e Espaços Verdes", "Operador/a de Jardinagem", 22, 133, 16, 622301, 0)
            '22-6
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Gardening blocks created with 16 and 17 use subject 31 at order 11, where
            ' electromechanics and machine tools use 32. The hours match theirs: 123 here and 21
            ' in the next block.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 12, 164, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 13, 165, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 14, 166, "Tecnológica", "Tecnologias Específicas", 0, 275)
            ' Block 133 totals 1374 + 333 + 850 + 210 = 2767 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(133, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Block 134 keeps the 15-row layout of blocks 131 to 133. Within the gardening course,
            ' order 11 is the only order whose subject changes: subject 66 in the first two blocks
            ' and subject 31 in the last two.
            CriaCurriculosCEFAntesVersao2010104("Jardinagem e Espaços Verdes", "Operador/a de Jardinagem", 22, 134, 17, 622301, 0)
            '22-7
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Subject 31 gives 21 hours here, so Cientifica adds to 45 + 21 = 66. That matches
            ' what subject 32 gives in the other non-bar blocks created with 17.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 12, 164, "Tecnológica", "Tecnologias Específicas", 0, 325)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 13, 165, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 14, 166, "Tecnológica", "Tecnologias Específicas", 0, 275)
            ' Block 134 totals 327 + 66 + 850 + 210 = 1453 hours, the smallest of the twenty
            ' blocks. This row is the last call inside the Try.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(134, 15, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

        Catch ex As Exception
            ' Only ex.Message reaches the log under code 2010.049. The stack trace and any inner
            ' exception are not passed on, so the entry shows what went wrong but not which of the
            ' calls above raised it. The step then reports False to its caller.
            EscreveLogErro("2010.049", ex.Message)
            ' Returning here means the True below is never reached after a failure. The exception
            ' is not rethrown, so the caller learns of the failure only through this False and the
            ' logged message.
            Return False
        End Try
        ' This line is reached only when every call above completed without throwing.
        Return True
    End Function
End Class
End Namespace
