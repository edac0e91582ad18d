Imports LorroTix.DALENSINOBASICO
Imports ServiceStack
Imports LorroTix.DAL
Imports InovarMais.Core
Imports i9.Services
Imports InovarMais.Avaliacoes
Imports SubSonic.DataProviders
Imports System.Net.Mail
Imports LorroTix.DALEXTERNO

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Registers eleven subjects and then twenty curricula with their subject rows, all under
    ''' literal ids. Returns True only when every call completes without throwing. Any exception
    ''' ends the run at that call and returns False.
    ''' </summary>
    Private Function Actualiza_2011_08_05_17_20_00() As Boolean
        ' This method opens no transaction, so calls that finished before a failure are not undone
        ' here. The calls after the failing one never run.
        Try

            ' Subject ids 348 to 358 are registered before any curriculum because the rows below
            ' pass these ids as their third argument. Each pair of short codes has the same
            ' letters, once with a dot after each letter and once without, e.g. "T.S.S." and
            ' "TSS".
            CriaNovasDisciplinas(348, "Trabalhos Simples de Serralharia", "T.S.S.", "TSS", 1)
            ' Ids 348 to 351 are the four metalwork subjects used at positions 12 to 15 of
            ' curricula 218 to 221. The fifth argument is 1 in all eleven subject calls, so no new
            ' subject differs from the others in that field.
            CriaNovasDisciplinas(349, "Fabricação Artesanal - Engenhos e Ferramentas Agrícolas (Forjados)", "F.A.E.F.A.", "FAEFA", 1)
            ' Subject 350 is the third technological row of every metalwork curriculum and always
            ' carries 150 hours. That is the smallest of the four technological shares of 300,
            ' 220, 150 and 170.
            CriaNovasDisciplinas(350, "Fabricação Artesanal - Gradeamentos (Enformação a Quente e Frio)", "F.A.G.E.Q.F.", "FAGEQF", 1)
            ' Subject 351 closes each metalwork curriculum at position 15 with 170 hours. No
            ' farming curriculum below refers to any id from 348 to 351.
            CriaNovasDisciplinas(351, "Fabricação Artesanal - Mobiliário e Peças Decorativas", "F.A.M.P.D.", "FAMPD", 1)
            ' Ids 352 to 358 belong to the farming block. Subject 352 is referenced at position 12
            ' by all sixteen farming curricula, so changing this id touches every one of them.
            CriaNovasDisciplinas(352, "Preparação do Terreno Agrícola", "P.T.A.", "PTA", 1)
            ' Subject 353 appears only in curricula 222 to 225, always at position 13 with 250
            ' hours.
            CriaNovasDisciplinas(353, "Culturas Arvenses", "C.A.", "CA", 1)
            ' Subject 354 is referenced by eight curricula, 222 to 229. It sits at position 14 in
            ' the first four and at position 13 in the next four, with 250 hours each time.
            CriaNovasDisciplinas(354, "Horticultura", "H.", "H", 1)
            ' Subject 355 is also shared by eight curricula, 226 to 233. It sits at position 14 in
            ' 226 to 229 and at position 13 in 230 to 233, always with 250 hours.
            CriaNovasDisciplinas(355, "Fruticultura", "F.", "F", 1)
            ' Subject 356 appears only at position 14 of curricula 230 to 233, always with 250
            ' hours.
            CriaNovasDisciplinas(356, "Viticultura", "V.", "V", 1)
            ' Subjects 357 and 358 are used only by curricula 234 to 237, where each gets 275
            ' hours instead of the 250 given to the other farming subjects.
            CriaNovasDisciplinas(357, "Horticultura Biológica", "H.B.", "HB", 1)
            ' This is the last subject created here. Every technological row below refers to an id
            ' from 348 up to this one, and none refers to a higher new id.
            CriaNovasDisciplinas(358, "Fruticultura Biológica", "F.B.", "FB", 1)


            ' This course and qualification get four curricula, ids 218 to 221, with the fifth
            ' argument taking 14, 15, 16 and 17 in turn. Every matrix call that follows must
            ' repeat the curriculum id given here as its first argument.
            CriaCurriculosCEFAntesVersao2010104("Serralharia Artística", "Artesão/ã de Ferro/a", 2, 218, 14, 215311, 0)
            ' The arguments are curriculum id, position, subject id, component, area, a numeric
            ' field and hours. Positions run from 1 to 15 without gaps in each metalwork
            ' curriculum. With fifth argument 14, the non-technological rows add up to 288 + 4 ×
            ' 96 + 96 + 192 + 30 + 192 + 190 + 98 = 1470 hours, so curriculum 218 totals 1470 +
            ' 840 = 2310.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            ' Only subjects 13 to 16 pass 21 in the sixth argument. Every other row in all twenty
            ' curricula passes 0.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            ' Rows 2 to 5 always carry the same hours as one another within a curriculum. They get
            ' 96 here, 45 with fifth argument 15 or 17, and 192 with 16.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            ' Subject ids 13 to 16 fill positions 2 to 5 in order in all twenty curricula, so for
            ' these four rows the subject id is the position plus 11.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            ' Row 6 uses subject 71, whose hours are 96, 45, 96 and 21 for fifth arguments 14 to
            ' 17. Here it closes the language area at 288 + 384 + 96 = 768 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            ' Subject 72 opens the second sociocultural area. Its hours run 192, 90, 192 and 21
            ' for fifth arguments 14 to 17, so they do not scale with row 1.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            ' Subject 73 carries 30 hours in every one of the twenty curricula. It is the only
            ' non-technological row whose hours never change with the fifth argument.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            ' Subject 20 ends the sociocultural component. The citizenship area here sums to 192 +
            ' 30 + 192 = 414 hours, and the whole sociocultural component to 768 + 414 = 1182.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            ' The two scientific rows use subjects 65 and 66 in the curricula whose fifth argument
            ' is 14 or 15. In the curricula with 16 or 17, the second row uses 67 here and 31 in
            ' farming.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            ' The scientific component here is 190 + 98 = 288 hours. With fifth arguments 15, 16
            ' and 17 it becomes 45 + 45 = 90, 210 + 123 = 333 and 45 + 21 = 66.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' The four new metalwork subjects get 300 + 220 + 150 + 170 = 840 hours, and these
            ' figures are identical in curricula 218 to 221.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 12, 348, "Tecnológica", "Tecnologias Específicas", 0, 300)
            ' Every technological row passes component "Tecnológica" and area "Tecnologias
            ' Específicas". Among these rows, only the curriculum id, position, subject id and
            ' hours vary.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 13, 349, "Tecnológica", "Tecnologias Específicas", 0, 220)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 14, 350, "Tecnológica", "Tecnologias Específicas", 0, 150)
            ' This is the last row of curriculum 218. Curriculum 219 is created before its first
            ' row, the same order kept for all twenty curricula.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(218, 15, 351, "Tecnológica", "Tecnologias Específicas", 0, 170)


            ' With fifth argument 15, the non-technological rows sum to 90 + 4 × 45 + 45 + 90 + 30
            ' + 45 + 45 + 45 = 570 hours, so curriculum 219 totals 570 + 840 = 1410.
            CriaCurriculosCEFAntesVersao2010104("Serralharia Artística", "Artesão/ã de Ferro/a", 2, 219, 15, 215311, 0)
            ' Row 1 drops from 288 hours to 90 here. That is the largest single change between the
            ' shapes for fifth arguments 14 and 15, ahead of row 9 going from 192 to 45.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            ' Rows 2 to 5 total 4 × 45 = 180 hours here, so the language area is 90 + 180 + 45 =
            ' 315.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            ' Subject 72 keeps 90 hours here, twice the 45 given to row 9, so the citizenship area
            ' is 90 + 30 + 45 = 165.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            ' Both scientific rows get 45 hours, giving 90. The sociocultural rows above total 315
            ' + 165 = 480, and 480 + 90 gives the 570 quoted before this curriculum call.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' The four technological rows repeat curriculum 218 exactly. Only rows 1 to 11
            ' distinguish the four metalwork curricula from one another.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 12, 348, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 13, 349, "Tecnológica", "Tecnologias Específicas", 0, 220)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 14, 350, "Tecnológica", "Tecnologias Específicas", 0, 150)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(219, 15, 351, "Tecnológica", "Tecnologias Específicas", 0, 170)

            ' With fifth argument 16, subjects 4 and 13 to 16 each get 192 hours. The
            ' non-technological rows sum to 1707, so curriculum 220 totals 1707 + 840 = 2547.
            CriaCurriculosCEFAntesVersao2010104("Serralharia Artística", "Artesão/ã de Ferro/a", 2, 220, 16, 215311, 0)
            ' Row 1 gets 192 hours, the same as rows 2 to 5, so the language area is 5 × 192 + 96
            ' = 1056 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            ' The citizenship area here is 192 + 30 + 96 = 318, so the sociocultural component
            ' reaches 1056 + 318 = 1374.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            ' Subject 65 holds row 10 in every curriculum, with 190, 45, 210 and 45 hours for
            ' fifth arguments 14 to 17. With row 11, the scientific part here is 210 + 123 = 333,
            ' and 1374 + 333 = 1707.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Subject 67 replaces 66 only in curricula 220 and 221.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 11, 67, "Cientifica", "Ciências Aplicadas", 0, 123)
            ' The technological part is again 840. That is why curricula 220 and 224 differ by
            ' exactly 10 hours, 2547 against 2557, from 850 minus 840.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 12, 348, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 13, 349, "Tecnológica", "Tecnologias Específicas", 0, 220)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 14, 350, "Tecnológica", "Tecnologias Específicas", 0, 150)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(220, 15, 351, "Tecnológica", "Tecnologias Específicas", 0, 170)

            ' With fifth argument 17, the non-technological rows sum to 45 + 4 × 45 + 21 + 21 + 30
            ' + 30 + 45 + 21 = 393 hours, so curriculum 221 totals 393 + 840 = 1233.
            CriaCurriculosCEFAntesVersao2010104("Serralharia Artística", "Artesão/ã de Ferro/a", 2, 221, 17, 215311, 0)
            ' All of the first five rows carry 45 hours here, so the language area is 5 × 45 + 21
            ' = 246 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            ' In this curriculum shape, rows 6, 7 and 11 drop to 21 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            ' The citizenship area in this shape is 21 + 30 + 30 = 81, with subjects 73 and 20
            ' tied at 30 hours. The sociocultural component is 246 + 81 = 327.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            ' The scientific part is 45 + 21 = 66, and 327 sociocultural hours plus 66 give the
            ' 393 quoted before this curriculum call.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 11, 67, "Cientifica", "Ciências Aplicadas", 0, 21)
            ' With 840 technological hours against 393 others, this is the only metalwork
            ' curriculum where the technological rows exceed twice the rest. For curriculum 219
            ' the ratio is 840 to 570.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 12, 348, "Tecnológica", "Tecnologias Específicas", 0, 300)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 13, 349, "Tecnológica", "Tecnologias Específicas", 0, 220)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 14, 350, "Tecnológica", "Tecnologias Específicas", 0, 150)
            ' The metalwork block ends here. Curricula 218 to 221 add to 2310 + 1410 + 2547 + 1233
            ' = 7500 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(221, 15, 351, "Tecnológica", "Tecnologias Específicas", 0, 170)

            ' The farming block creates curricula 222 to 237: five qualifications with four
            ' curricula each, passing 21 where metalwork passes 2. Positions run only to 14
            ' because each has three technological subjects. Rows 1 to 11 repeat the metalwork
            ' rows for the same fifth argument, apart from subject 31 in row 11.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Culturas Arvenses/Horticultura", 21, 222, 14, 621303, 0)

            ' Rows 1 to 11 here match curriculum 218 row for row, including the 21 in the sixth
            ' argument for subjects 13 to 16.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            ' Row 11 keeps subject 66 because the fifth argument is 14. Only the shapes for 16 and
            ' 17 switch it to subject 31 in the farming curricula.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' Subject 352 appears in every farming curriculum with 350 hours. With 353 and 354 at
            ' 250 each, the technological part is 850, so curriculum 222 totals 1470 + 850 = 2320.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            ' Subject 353 gets the same 250 hours as subject 354 below. Exchanging their positions
            ' would leave the 850-hour technological total unchanged.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 13, 353, "Tecnológica", "Tecnologias Específicas", 0, 250)
            ' Curriculum 222 closes at position 14. The next call creates 223 with the same
            ' course, qualification and sixth argument 621303.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(222, 14, 354, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' This second curriculum of the qualification passes 15 as the fifth argument. Every
            ' other argument matches the call for 222 apart from the id.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Culturas Arvenses/Horticultura", 21, 223, 15, 621303, 0)

            ' Rows 1 to 11 repeat curriculum 219, so the non-technological part is 570 and this
            ' curriculum totals 570 + 850 = 1420.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' The technological rows keep 350, 250 and 250 hours whatever the fifth argument, as
            ' the metalwork rows did.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 13, 353, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(223, 14, 354, "Tecnológica", "Tecnologias Específicas", 0, 250)


            ' Fifth argument 16 brings the 192-hour sociocultural rows and subject 31 at row 11.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Culturas Arvenses/Horticultura", 21, 224, 16, 621303, 0)

            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            ' Row 6 stays at 96 hours in this shape, half of the 192 given to rows 1 to 5.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            ' Subject 65 gets 210 hours here, the most it receives in any curriculum. With subject
            ' 31 at 123 hours, the scientific part is 333.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Subject 31 takes the place of 66 in the farming curricula whose fifth argument is 16
            ' or 17. Curriculum 224 totals 1707 + 850 = 2557.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 13, 353, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(224, 14, 354, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' Fifth argument 17 gives the smallest curriculum of this qualification: 1243 hours,
            ' against 2320, 1420 and 2557 for the other three.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Culturas Arvenses/Horticultura", 21, 225, 17, 621303, 0)

            ' Rows 1 to 5 all take 45 hours, exactly as in curriculum 221.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            ' Row 6 falls to 21 hours here, below the fixed 30 of row 8.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Curriculum 225 totals 393 + 850 = 1243.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            ' Curricula 222 to 225 add to 2320 + 1420 + 2557 + 1243 = 7540. That is 40 more than
            ' the metalwork block, because each of the four carries 10 extra technological hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 13, 353, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(225, 14, 354, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' This qualification pairs subject 352 with 354 and 355, ids 226 to 229. It keeps the
            ' 350 / 250 / 250 split and the 850 technological total.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Horticultura/Fruticultura", 21, 226, 14, 621305, 0)

            ' Rows 1 to 11 here are identical to curriculum 222. Only the qualification name, the
            ' sixth argument 621305 and the subjects at positions 13 and 14 change.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' Position 12 holds subject 352 with 350 hours in this qualification too, so every
            ' farming curriculum starts its technological rows the same way.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            ' Subject 354 is also used by curricula 222 to 225, so one subject id is shared by two
            ' qualifications.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 13, 354, "Tecnológica", "Tecnologias Específicas", 0, 250)
            ' With subject 355 at 250 hours, the technological part is still 850. Curricula 226 to
            ' 229 therefore total 2320, 1420, 2557 and 1243, as 222 to 225 do.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(226, 14, 355, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' Curriculum 227 passes fifth argument 15 with the same course, qualification name and
            ' sixth argument as curriculum 226.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Horticultura/Fruticultura", 21, 227, 15, 621305, 0)

            ' Rows 1 to 11 match curriculum 223, so the total holds at 570 + 850 = 1420.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 13, 354, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(227, 14, 355, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' Curriculum 228 takes the shape for fifth argument 16, so row 11 below uses subject
            ' 31 rather than 66.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Horticultura/Fruticultura", 21, 228, 16, 621305, 0)

            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Subject 31 gets 123 hours here, the same as in curriculum 224.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 13, 354, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(228, 14, 355, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' Curriculum 229 is the fifth-argument-17 curriculum of this qualification and totals
            ' 393 + 850 = 1243.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Horticultura/Fruticultura", 21, 229, 17, 621305, 0)

            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            ' Rows 6 and 7 each carry 21 hours, the same reduced values as in curricula 221 and
            ' 225.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 13, 354, "Tecnológica", "Tecnologias Específicas", 0, 250)
            ' Curricula 226 to 229 end with subject 355 at position 14. The next qualification
            ' places the same id one position earlier.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(229, 14, 355, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' This qualification uses subjects 355 and 356 after 352, ids 230 to 233. Subject 355
            ' is the one it shares with curricula 226 to 229.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Fruticultura/Viticultura", 21, 230, 14, 621304, 0)

            ' Rows 1 to 11 repeat curriculum 222 once more, so this curriculum totals 1470 + 850 =
            ' 2320.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            ' Subject 355 moves to position 13 here. The position is given in each call, not fixed
            ' per subject, so one id can sit at different positions in different qualifications.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 13, 355, "Tecnológica", "Tecnologias Específicas", 0, 250)
            ' Subject 356 appears only in this qualification, always at position 14 with 250
            ' hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(230, 14, 356, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' Curriculum 231 passes fifth argument 15 and totals 570 + 850 = 1420.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Fruticultura/Viticultura", 21, 231, 15, 621304, 0)

            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' The three technological rows are the same as in curriculum 230, adding 850 hours.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 13, 355, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(231, 14, 356, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' Curriculum 232 passes fifth argument 16 and totals 1707 + 850 = 2557.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Fruticultura/Viticultura", 21, 232, 16, 621304, 0)

            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Row 11 again uses subject 31 in place of 66, because this shape has fifth argument
            ' 16.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 13, 355, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(232, 14, 356, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' Curriculum 233 passes fifth argument 17 and totals 393 + 850 = 1243. The four
            ' curricula of this qualification add to 7540, as 222 to 225 and 226 to 229 do.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Fruticultura/Viticultura", 21, 233, 17, 621304, 0)

            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            ' Subject 20 gets 30 hours here, the same as subject 73 on the row above.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 13, 355, "Tecnológica", "Tecnologias Específicas", 0, 250)
            ' This closes the last qualification whose technological rows total 850. The next
            ' qualification raises that figure to 900.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(233, 14, 356, "Tecnológica", "Tecnologias Específicas", 0, 250)

            ' This qualification is the only one whose two last subjects, 357 and 358, get 275
            ' hours each. Its technological part is therefore 350 + 275 + 275 = 900, and
            ' curriculum 234 totals 1470 + 900 = 2370.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Horticultura/Fruticultura Biológicas", 21, 234, 14, 621301, 0)
            ' Rows 1 to 11 follow the shape for fifth argument 14, with subject 66 at row 11.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            ' Subject 352 keeps its 350 hours here. The extra 50 technological hours of this
            ' qualification come only from subjects 357 and 358, each 25 above the 250 used
            ' elsewhere.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 13, 357, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(234, 14, 358, "Tecnológica", "Tecnologias Específicas", 0, 275)

            ' Curriculum 235 totals 570 + 900 = 1470.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Horticultura/Fruticultura Biológicas", 21, 235, 15, 621301, 0)

            ' Rows 1 to 11 follow the shape of curriculum 219, with 45 hours for rows 2 to 6 and
            ' for the scientific rows.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' The three technological rows again add to 350 + 275 + 275 = 900.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 13, 357, "Tecnológica", "Tecnologias Específicas", 0, 275)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(235, 14, 358, "Tecnológica", "Tecnologias Específicas", 0, 275)
            ' Curriculum 236 totals 1707 + 900 = 2607.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Horticultura/Fruticultura Biológicas", 21, 236, 16, 621301, 0)
            ' Rows follow the shape for fifth argument 16: 192 hours for rows 1 to 5, and 123
            ' hours for subject 31 at row 11.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 13, 357, "Tecnológica", "Tecnologias Específicas", 0, 275)
            ' Curricula 234 to 237 add to 2370 + 1470 + 2607 + 1293 = 7740. That is 200 more than
            ' each 850-hour qualification, since each of its four curricula gains 50.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(236, 14, 358, "Tecnológica", "Tecnologias Específicas", 0, 275)
            ' Curriculum 237 totals 393 + 900 = 1293.
            CriaCurriculosCEFAntesVersao2010104("Produção Agrícula e Animal", "Operador/a Agrícola - Horticultura/Fruticultura Biológicas", 21, 237, 17, 621301, 0)
            ' Every row from 1 to 11 here uses the values of the shape for fifth argument 17.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            ' Subject 31 gets 21 hours here, as in curricula 225, 229 and 233.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 12, 352, "Tecnológica", "Tecnologias Específicas", 0, 350)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 13, 357, "Tecnológica", "Tecnologias Específicas", 0, 275)
            ' If this last call completes, control leaves the Try and reaches Return True. In all,
            ' the block makes 11 subject calls, 20 curriculum calls and 4 × 15 + 16 × 14 = 284
            ' matrix calls.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(237, 14, 358, "Tecnológica", "Tecnologias Específicas", 0, 275)
        Catch ex As Exception
            ' Only the exception message is written, not its type or stack trace. The first
            ' argument is a literal label for this step.
            EscreveLogErro("2010.103", ex.Message)
            ' The exception is not rethrown, so the caller learns of the failure only through this
            ' False.
            Return False
        End Try
        ' This line is reached only when every call above returned without throwing.
        Return True
    End Function

End Class
End Namespace
