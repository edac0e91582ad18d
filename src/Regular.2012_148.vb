Namespace LorroTix
    ''' <summary>
    ''' Update step for the Regular database. ChildRun registers new disciplines and curricula
    ''' course by course and deactivates superseded 2013 entries. Version, Bd and CreatedOn identify
    ''' the step through IUpdateBD and the base class.
    ''' </summary>
    Class Regular_2012148
        Inherits RegularHelper
        Implements IUpdateBD


        ''' <summary>
        ''' Each helper creates its own disciplines before the curricula that use them. No helper
        ''' uses a discipline id created by another helper, so the helpers can be reordered, but
        ''' inside a helper CriaDisciplina must stay ahead of the matrix rows.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            ' New discipline ids run 561 to 572 with no gaps. Each curriculum id between 412 and
            ' 455 is used by at most one block, so a new entry must take a number that is still
            ' free.
            CriaCursoAssistenteAdministrativo()
            ' Placing this helper second has no effect on ids. It makes no CriaDisciplina call,
            ' and its curricula 417 to 421 follow straight on from the 412 to 416 used by the
            ' first helper. Curriculum ids in ChildRun therefore rise in call order: up to 426,
            ' then again from 432 to 455.
            CriaCursoMassagistaEstetica()
            ' CriaCursoManicuraPedicura passes the same third and sixth arguments to
            ' CriaCurriculosCEF as the Massagista helper, 29 and 815302, and it also uses
            ' Tecnológica discipline 401. The two helpers differ in the name strings, the
            ' curriculum ids and the other technological disciplines (402 here, 403 and 404
            ' there).
            CriaCursoManicuraPedicura()
            ' CriaCursoEmpregadoRestauranteBar registers nothing. Its only work is one
            ' DesactivaCursoOficial call with eight ids, so it is the one helper in ChildRun that
            ' uses no curriculum or discipline id. Removing it or moving it would not shift any id
            ' passed by the helpers after it.
            CriaCursoEmpregadoRestauranteBar()
            ' No block in this class uses curriculum ids 427 to 431. They fall between the
            ' Manicura helper, which ends at 426, and this helper, which starts at 432. They are
            ' the only gap inside the 412 to 455 range.
            CriaCursoAssistenteFamiliarApoioComunidade()
            ' CriaDisciplina ids also rise in call order across ChildRun: 561 to 563 in the first
            ' helper, 564 to 566 here, then 567, then 568 and 569, and finally 570 to 572. The
            ' Massagista, Manicura, Assistente Familiar and Electricista helpers make no
            ' CriaDisciplina call.
            CriaCursoCozinheiro()
            ' CriaCursoCarpinteiroLimpos is the only five-variant helper whose year-two and
            ' year-three blocks use different second Cientifica disciplines: 32 in year two, then
            ' 431 in year three. Its five curricula therefore draw on three distinct second
            ' Cientifica ids: 66, 32 and 431.
            CriaCursoCarpinteiroLimpos()
            ' CriaCursoElectricistaInstalacoes is the only five-variant helper that already uses
            ' 431 in year two. Its Tecnológica set of 79, 80 and 516 totals 825 hours, the same
            ' total as the first helper and the Carpinteiro helper, although the three use
            ' different discipline ids.
            CriaCursoElectricistaInstalacoes()
            ' The maintenance helper breaks the five-variant pattern. It registers two curricula
            ' and passes 23 and 24 as the fifth argument of CriaCurriculosCEF, where the earlier
            ' helpers pass 14, 15, 16, 17 and 27.
            CriaCursoTecnicoManutencaoIndustrialMetalurgiaMetalomecanica()
            ' CriaCursoTecnicoAdministrativo runs last and has the same two-curriculum shape as
            ' the maintenance helper. Its DesactivaCursoOficial call with 265 to 267 is the last
            ' call reached in ChildRun, so anything added after this line runs after every
            ' deactivation in the class.
            CriaCursoTecnicoAdministrativo()
        End Sub

        ''' <summary>
        ''' Creates disciplines 561 to 563 and five curricula (412 to 416): Dual, the three yearly
        ''' variants and the daytime variant. The deactivation at the end sits outside every If, so
        ''' it runs even when no curriculum block is entered.
        ''' </summary>
        Private Sub CriaCursoAssistenteAdministrativo()
            ' Disciplinas
            CriaDisciplina(561, "Organização Administrativa e Documental", "O.A.D.", "OAD", 1, True)
            ' Every CriaDisciplina call has the same shape: id, full name, dotted initials,
            ' undotted initials, then 1 and True. The id is the number the matrix rows refer to,
            ' so it must not clash with an existing discipline.
            CriaDisciplina(562, "Procedimentos de Gestão Comercial e Administrativa", "P.G.C.A.", "PGCA", 1, True)
            ' 563 appears in all five variants of this course with 225 hours, so renumbering it
            ' means editing every block.
            CriaDisciplina(563, "Procedimentos de Contabilidade e Aplicações Informáticas", "P.C.A.I.", "PCAI", 1, True)

            ' CURSO - Assistente Administrativo/a - Dual
            If (CriaCurriculosCEF("Assistente Administrativo/a", "Assistente Administrativo/a", 35, 412, 14, 346301, 1, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Reached only when CriaCurriculosCEF returns True; otherwise this curriculum gets
                ' no rows in this run. A fresh list is made for each curriculum and shared by all
                ' its rows, so whatever the calls gather stays with curriculum 412.
                Dim _cargaCurso As New List(Of Double)
                ' The first argument of every row must equal the curriculum id passed to
                ' CriaCurriculosCEF (412 here). A different number points the row at another
                ' curriculum.
                CriaMatrizEDistribuicaoCurricular(412, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, _cargaCurso, 0)
                ' Only the rows for disciplines 13 to 16 pass 21 as the third argument. Every
                ' other row in the file passes 0 there, and the last argument is 0 throughout.
                CriaMatrizEDistribuicaoCurricular(412, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                ' Rows keep one order in every block: Sociocultural, then Cientifica, then
                ' Tecnológica.
                CriaMatrizEDistribuicaoCurricular(412, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                ' Disciplines 13 to 16 each carry 96 hours here, 384 together. With discipline 4
                ' at 288 and 71 at 96, the Línguas, Cultura e Comunicação area of curriculum 412
                ' sums to 288 + 384 + 96 = 768 hours.
                CriaMatrizEDistribuicaoCurricular(412, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                ' Discipline 16 is the last of the four rows that pass 21. The yearly and daytime
                ' blocks keep the same four ids and the same 21 and change only the hours column:
                ' 96 here, 45 in 413, 192 in 414, 45 in 415 and 96 in 416.
                CriaMatrizEDistribuicaoCurricular(412, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                ' In the Dual and yearly blocks, discipline 71 sits under Línguas, Cultura e
                ' Comunicação with 96, 45, 96 and 21 hours for curricula 412 to 415. It changes
                ' area only in the daytime and later blocks.
                CriaMatrizEDistribuicaoCurricular(412, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                ' The area string is passed per row rather than per discipline, so the same
                ' discipline can sit under a different area in another curriculum.
                CriaMatrizEDistribuicaoCurricular(412, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso, 0)
                ' Discipline 73 has 30 hours in every curriculum in this file.
                CriaMatrizEDistribuicaoCurricular(412, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso, 0)
                ' The Cidadania e Sociedade area of 412 ends with discipline 20: 192 + 30 + 192 =
                ' 414 hours. Added to the 768 Línguas hours, the whole Sociocultural component of
                ' the Dual curriculum is 1182 hours.
                CriaMatrizEDistribuicaoCurricular(412, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso, 0)
                ' The two Cientifica rows add up to 190 + 98 = 288 hours.
                CriaMatrizEDistribuicaoCurricular(412, 65, 0, "Cientifica", "Ciências Aplicadas", 190, _cargaCurso, 0)
                ' Every five-variant course in this class uses discipline 66 as the second
                ' Cientifica row in its Dual and year-one blocks. The year-two and later blocks
                ' swap it for a course-specific id: 68, 31, 70, 32 or 431.
                CriaMatrizEDistribuicaoCurricular(412, 66, 0, "Cientifica", "Ciências Aplicadas", 98, _cargaCurso, 0)
                ' The three Tecnológica rows total 300 + 300 + 225 = 825 hours. The same three
                ' rows with the same hours recur in all five variants of this course.
                CriaMatrizEDistribuicaoCurricular(412, 561, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso, 0)
                ' Disciplines 561 and 562 carry 300 hours each. With 563, the three components of
                ' curriculum 412 sum to 1182 + 288 + 825 = 2295 hours.
                CriaMatrizEDistribuicaoCurricular(412, 562, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso, 0)
                ' This is the last row added for 412. Nothing after End If touches _cargaCurso,
                ' and because the list is declared inside the If block it goes out of scope here;
                ' the next block declares a list of its own.
                CriaMatrizEDistribuicaoCurricular(412, 563, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCurso, 0)
            End If

            ' CURSO - Assistente Administrativo/a - 1º Ano
            If (CriaCurriculosCEF("Assistente Administrativo/a", "Assistente Administrativo/a", 35, 413, 15, 346301, 1, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Year-one variant (fifth argument 15). It uses the same discipline ids as the
                ' Dual block but smaller hours, e.g. discipline 4 at 90 instead of 288.
                Dim _cargaCurso1 As New List(Of Double)
                ' The Línguas, Cultura e Comunicação rows for 413 sum to 90 + 4 × 45 + 45 = 315
                ' hours, against 768 in the Dual block.
                CriaMatrizEDistribuicaoCurricular(413, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, _cargaCurso1, 0)
                ' The four rows that pass 21 drop to 45 hours each here, 180 together against 384
                ' in 412.
                CriaMatrizEDistribuicaoCurricular(413, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(413, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(413, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(413, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(413, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                ' Cidadania e Sociedade in 413 is 90 + 30 + 45 = 165 hours, so the Sociocultural
                ' component is 315 + 165 = 480 hours.
                CriaMatrizEDistribuicaoCurricular(413, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(413, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(413, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, _cargaCurso1, 0)
                ' Cientifica totals 45 + 45 = 90 hours.
                CriaMatrizEDistribuicaoCurricular(413, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(413, 66, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso1, 0)
                ' The Tecnológica rows keep the Dual hours. Curriculum 413 therefore totals 480 +
                ' 90 + 825 = 1395 hours, about 60 percent of the 2295 of curriculum 412.
                CriaMatrizEDistribuicaoCurricular(413, 561, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(413, 562, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(413, 563, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCurso1, 0)
            End If
            ' CURSO - Assistente Administrativo/a - 2º Ano
            If (CriaCurriculosCEF("Assistente Administrativo/a", "Assistente Administrativo/a", 35, 414, 16, 346301, 1, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Year-two variant (fifth argument 16). The second Cientifica row uses discipline
                ' 68 here, where Dual and year one use 66.
                Dim _cargaCurso2 As New List(Of Double)
                ' Year two has the largest Línguas load of the five Admin variants: 192 + 4 × 192
                ' + 96 = 1056 hours, against 768, 315, 246 and 576 in the other four.
                CriaMatrizEDistribuicaoCurricular(414, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(414, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(414, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(414, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(414, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(414, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso2, 0)
                ' Cidadania e Sociedade in 414 is 192 + 30 + 96 = 318 hours, so Sociocultural is
                ' 1056 + 318 = 1374 hours.
                CriaMatrizEDistribuicaoCurricular(414, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(414, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(414, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, _cargaCurso2, 0)
                ' Cientifica totals 210 + 123 = 333 hours.
                CriaMatrizEDistribuicaoCurricular(414, 65, 0, "Cientifica", "Ciências Aplicadas", 210, _cargaCurso2, 0)
                ' Discipline 68 carries 123 hours here and 21 in 415. Neither 412 nor 413
                ' references it; both use 66 in this position.
                CriaMatrizEDistribuicaoCurricular(414, 68, 0, "Cientifica", "Ciências Aplicadas", 123, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(414, 561, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(414, 562, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso2, 0)
                ' With Tecnológica unchanged at 825, curriculum 414 totals 1374 + 333 + 825 = 2532
                ' hours. That is the largest of the five Admin curricula, which total 2295, 1395,
                ' 2532, 1218 and 1653.
                CriaMatrizEDistribuicaoCurricular(414, 563, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCurso2, 0)
            End If
            ' CURSO - Assistente Administrativo/a - 3º Ano
            If (CriaCurriculosCEF("Assistente Administrativo/a", "Assistente Administrativo/a", 35, 415, 17, 346301, 1, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Year-three variant (fifth argument 17). It keeps 68 from year two.
                Dim _cargaCurso3 As New List(Of Double)
                ' Year three has the smallest Línguas load of the course: 45 + 4 × 45 + 21 = 246
                ' hours.
                CriaMatrizEDistribuicaoCurricular(415, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(415, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(415, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(415, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(415, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(415, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, _cargaCurso3, 0)
                ' Discipline 72 drops to 21 hours here, from 192 in 412 and 414 and 90 in 413.
                ' With 73 and 20 at 30 hours each, Cidadania e Sociedade is 21 + 30 + 30 = 81
                ' hours, and the Sociocultural component is 246 + 81 = 327.
                CriaMatrizEDistribuicaoCurricular(415, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso3, 0)
                ' In year three, disciplines 73 and 20 both have 30 hours.
                CriaMatrizEDistribuicaoCurricular(415, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(415, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso3, 0)
                ' Cientifica totals 45 + 21 = 66 hours.
                CriaMatrizEDistribuicaoCurricular(415, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(415, 68, 0, "Cientifica", "Ciências Aplicadas", 21, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(415, 561, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(415, 562, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso3, 0)
                ' Curriculum 415 totals 327 + 66 + 825 = 1218 hours, the smallest of the five
                ' Admin variants. The fixed 825 Tecnológica hours are more than two thirds of this
                ' total.
                CriaMatrizEDistribuicaoCurricular(415, 563, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCurso3, 0)
            End If

            ' CURSO - Assistente Administrativo/a - 3º Ciclo - Diurno
            If (CriaCurriculosCEF("Assistente Administrativo/a", "Assistente Administrativo/a", 35, 416, 27, 346301, 2, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Daytime variant: the fifth argument is 27, and the seventh is 2 where the other
                ' four variants pass 1.
                Dim _cargaCurso4 As New List(Of Double)
                ' Discipline 168 replaces 4, and 340 is added. Discipline 71 moves to 'Cidadania e
                ' Sociedade' in this variant, which works only because the area is given per row.
                CriaMatrizEDistribuicaoCurricular(416, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso4, 0)
                ' In the daytime block the four rows that pass 21 return to the Dual figure of 96
                ' hours each. With 168 at 192, Línguas, Cultura e Comunicação sums to 192 + 384 =
                ' 576 hours, because 71 is counted under Cidadania e Sociedade here.
                CriaMatrizEDistribuicaoCurricular(416, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(416, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(416, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(416, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                ' Disciplines 340 and 168 appear only in the blocks that pass 27, 23 or 24 as the
                ' fifth argument (416, 421, 426, 436, 441, 446 and 451 to 455), never in a Dual or
                ' yearly block.
                CriaMatrizEDistribuicaoCurricular(416, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(416, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(416, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso4, 0)
                ' Discipline 20 takes 90 hours in every block that passes 27. Cidadania e
                ' Sociedade here is 21 + 21 + 30 + 90 = 162 hours, so the Sociocultural component
                ' is 576 + 162 = 738.
                CriaMatrizEDistribuicaoCurricular(416, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso4, 0)
                ' Discipline 359 takes the place of 66 or 68. Cientifica totals 45 + 45 = 90
                ' hours.
                CriaMatrizEDistribuicaoCurricular(416, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso4, 0)
                ' Discipline 359 is also used by both Técnico/a Administrativo curricula, 454 and
                ' 455. No other helper references it.
                CriaMatrizEDistribuicaoCurricular(416, 359, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(416, 561, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(416, 562, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso4, 0)
                ' Curriculum 416 totals 738 + 90 + 825 = 1653 hours.
                CriaMatrizEDistribuicaoCurricular(416, 563, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCurso4, 0)
            End If

            ' Desactiva cursos retirados da ultima versao do oficio 2013
            DesactivaCursoOficial(2013, New Integer() {107, 108, 109, 110})

        End Sub

        ''' <summary>
        ''' Registers curricula 417 to 421. It creates no disciplines: 401, 403 and 404 are not
        ''' created in this class.
        ''' </summary>
        Private Sub CriaCursoMassagistaEstetica()
            ' CURSO - Massagista de Estética - Dual
            If (CriaCurriculosCEF("Massagista de Estética", "Massagista de Estética", 29, 417, 14, 815302, 1, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then

                ' As in the other Dual blocks, this runs only when CriaCurriculosCEF returns True,
                ' and every row repeats 417.
                Dim _cargaCurso As New List(Of Double)
                ' From discipline 4 down to 66, the rows of 417 have the same ids, areas and hours
                ' as curriculum 412. Only the Tecnológica rows below set the two Dual blocks
                ' apart, so a change to the shared part has to be copied into both.
                CriaMatrizEDistribuicaoCurricular(417, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 65, 0, "Cientifica", "Ciências Aplicadas", 190, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(417, 66, 0, "Cientifica", "Ciências Aplicadas", 98, _cargaCurso, 0)
                ' Tecnológica totals 300 + 250 + 400 = 950 hours, unchanged across all five
                ' variants.
                CriaMatrizEDistribuicaoCurricular(417, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso, 0)
                ' Discipline 403 at 250 hours appears only in this course's five curricula.
                ' Discipline 404 at 400 hours is the largest single row anywhere in this class;
                ' the next largest rows are 375.
                CriaMatrizEDistribuicaoCurricular(417, 403, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCurso, 0)
                ' Curriculum 417 totals 1182 + 288 + 950 = 2420 hours. That is 125 more than 412,
                ' exactly the difference between the Tecnológica totals, 950 − 825.
                CriaMatrizEDistribuicaoCurricular(417, 404, 0, "Tecnológica", "Tecnologias Específicas", 400, _cargaCurso, 0)
            End If


            ' CURSO - Massagista de Estética - 1º Ano
            If (CriaCurriculosCEF("Massagista de Estética", "Massagista de Estética", 29, 418, 15, 815302, 1, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then

                ' Year one (fifth argument 15), curriculum 418, with the same yearly hours as the
                ' other year-one blocks.
                Dim _cargaCurso1 As New List(Of Double)
                ' From here down to discipline 66 the rows match curriculum 413 exactly; only 401,
                ' 403 and 404 set this block apart.
                CriaMatrizEDistribuicaoCurricular(418, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 66, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(418, 403, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCurso1, 0)
                ' Curriculum 418 totals 480 + 90 + 950 = 1520 hours.
                CriaMatrizEDistribuicaoCurricular(418, 404, 0, "Tecnológica", "Tecnologias Específicas", 400, _cargaCurso1, 0)
            End If

            ' CURSO - Massagista de Estética - 2º Ano
            If (CriaCurriculosCEF("Massagista de Estética", "Massagista de Estética", 29, 419, 16, 815302, 1, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then

                ' Year two (fifth argument 16). The second Cientifica row is discipline 31 here,
                ' not 68 as in the administrative assistant course.
                Dim _cargaCurso2 As New List(Of Double)
                ' The Sociocultural rows repeat those of 414 with the same hours, 1374 in total.
                CriaMatrizEDistribuicaoCurricular(419, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, _cargaCurso2, 0)
                ' Discipline 65 takes 210 hours in every year-two block in this class (414, 419,
                ' 424, 434, 439, 444 and 449). That is the most hours it has in any curriculum
                ' here, above the 190 of the Dual blocks and the 192 of 452 and 454.
                CriaMatrizEDistribuicaoCurricular(419, 65, 0, "Cientifica", "Ciências Aplicadas", 210, _cargaCurso2, 0)
                ' Cientifica totals 210 + 123 = 333 hours, the same split as the other year-two
                ' blocks.
                CriaMatrizEDistribuicaoCurricular(419, 31, 0, "Cientifica", "Ciências Aplicadas", 123, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(419, 403, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCurso2, 0)
                ' Curriculum 419 totals 1374 + 333 + 950 = 2657 hours, the largest curriculum
                ' total in this class.
                CriaMatrizEDistribuicaoCurricular(419, 404, 0, "Tecnológica", "Tecnologias Específicas", 400, _cargaCurso2, 0)
            End If

            ' CURSO - Massagista de Estética - 3º Ano
            If (CriaCurriculosCEF("Massagista de Estética", "Massagista de Estética", 29, 420, 17, 815302, 1, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then

                ' Year three (fifth argument 17). It keeps discipline 31 from year two.
                Dim _cargaCurso3 As New List(Of Double)
                ' Year three repeats the Sociocultural hours of 415, 327 in all.
                CriaMatrizEDistribuicaoCurricular(420, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso3, 0)
                ' Discipline 31 drops from 123 hours in 419 to 21 here, while 65 drops from 210 to
                ' 45, giving 66 Cientifica hours.
                CriaMatrizEDistribuicaoCurricular(420, 31, 0, "Cientifica", "Ciências Aplicadas", 21, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(420, 403, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCurso3, 0)
                ' Curriculum 420 totals 327 + 66 + 950 = 1343 hours.
                CriaMatrizEDistribuicaoCurricular(420, 404, 0, "Tecnológica", "Tecnologias Específicas", 400, _cargaCurso3, 0)
            End If

            ' CURSO - Massagista de Estética NOVO- Diurno
            If (CriaCurriculosCEF("Massagista de Estética", "Massagista de Estética", 29, 421, 27, 815302, 2, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then

                ' Daytime variant (27, seventh argument 2). Both Cientifica rows differ from the
                ' yearly blocks: 187 and 191 replace 65 and 31.
                Dim _cargaCurso4 As New List(Of Double)
                ' The Sociocultural rows match curriculum 416 one for one, including 71 under
                ' Cidadania e Sociedade: 738 hours.
                CriaMatrizEDistribuicaoCurricular(421, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso4, 0)
                ' Discipline 187 appears in the daytime blocks of the Massagista, Manicura,
                ' Assistente Familiar and Cozinheiro courses. Discipline 191 appears only in the
                ' Massagista and Manicura ones.
                CriaMatrizEDistribuicaoCurricular(421, 187, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 191, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(421, 403, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCurso4, 0)
                ' Curriculum 421 totals 738 + 90 + 950 = 1778 hours.
                CriaMatrizEDistribuicaoCurricular(421, 404, 0, "Tecnológica", "Tecnologias Específicas", 400, _cargaCurso4, 0)
            End If

        End Sub

        ''' <summary>
        ''' Registers curricula 422 to 426 with only two technological disciplines, 401 and 402.
        ''' Discipline 401 also appears in the Massagista de Estética rows, each time with 300 hours
        ''' in that curriculum's own row.
        ''' </summary>
        Private Sub CriaCursoManicuraPedicura()
            ' CURSO - Manicura-Pedicura - Dual
            If (CriaCurriculosCEF("Manicura-Pedicura", "Manicura-Pedicura", 29, 422, 14, 815302, 1, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Every row repeats 422. The list is new for this curriculum and shared only by
                ' its rows.
                Dim _cargaCurso As New List(Of Double)
                ' The Sociocultural and Cientifica rows of 422 repeat those of 412 and 417; only
                ' the two Tecnológica rows at the end differ.
                CriaMatrizEDistribuicaoCurricular(422, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 65, 0, "Cientifica", "Ciências Aplicadas", 190, _cargaCurso, 0)
                CriaMatrizEDistribuicaoCurricular(422, 66, 0, "Cientifica", "Ciências Aplicadas", 98, _cargaCurso, 0)
                ' Tecnológica totals 300 + 350 = 650 hours, repeated unchanged in every variant.
                CriaMatrizEDistribuicaoCurricular(422, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso, 0)
                ' Discipline 402 at 350 hours is referenced only in this helper. Curriculum 422
                ' totals 1182 + 288 + 650 = 2120 hours.
                CriaMatrizEDistribuicaoCurricular(422, 402, 0, "Tecnológica", "Tecnologias Específicas", 350, _cargaCurso, 0)
            End If

            ' CURSO - Manicura-Pedicura - 1º Ano
            If (CriaCurriculosCEF("Manicura-Pedicura", "Manicura-Pedicura", 29, 423, 15, 815302, 1, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Year one (fifth argument 15), curriculum 423.
                Dim _cargaCurso1 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(423, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 66, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso1, 0)
                CriaMatrizEDistribuicaoCurricular(423, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso1, 0)
                ' Curriculum 423 totals 480 + 90 + 650 = 1220 hours.
                CriaMatrizEDistribuicaoCurricular(423, 402, 0, "Tecnológica", "Tecnologias Específicas", 350, _cargaCurso1, 0)
            End If


            ' CURSO - Manicura-Pedicura - 2º Ano
            If (CriaCurriculosCEF("Manicura-Pedicura", "Manicura-Pedicura", 29, 424, 16, 815302, 1, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Year two (fifth argument 16). Discipline 31 is the second Cientifica row here
                ' and in year three.
                Dim _cargaCurso2 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(424, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 65, 0, "Cientifica", "Ciências Aplicadas", 210, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 31, 0, "Cientifica", "Ciências Aplicadas", 123, _cargaCurso2, 0)
                CriaMatrizEDistribuicaoCurricular(424, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso2, 0)
                ' Curriculum 424 totals 1374 + 333 + 650 = 2357 hours.
                CriaMatrizEDistribuicaoCurricular(424, 402, 0, "Tecnológica", "Tecnologias Específicas", 350, _cargaCurso2, 0)
            End If

            ' CURSO - Manicura-Pedicura - 3º Ano
            If (CriaCurriculosCEF("Manicura-Pedicura", "Manicura-Pedicura", 29, 425, 17, 815302, 1, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Year three (fifth argument 17), curriculum 425, gets its own list. The name
                ' _cargaCurso3 is also used in CriaCursoMassagistaEstetica. That compiles because
                ' each is a local declared inside an If block of a different Sub, so the two never
                ' refer to the same list.
                Dim _cargaCurso3 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(425, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 31, 0, "Cientifica", "Ciências Aplicadas", 21, _cargaCurso3, 0)
                CriaMatrizEDistribuicaoCurricular(425, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso3, 0)
                ' Curriculum 425 totals 327 + 66 + 650 = 1043 hours, the smallest curriculum total
                ' in this class.
                CriaMatrizEDistribuicaoCurricular(425, 402, 0, "Tecnológica", "Tecnologias Específicas", 350, _cargaCurso3, 0)
            End If

            ' CURSO - Manicura-Pedicura NOVO- 9ºano - Diurno
            If (CriaCurriculosCEF("Manicura-Pedicura", "Manicura-Pedicura", 29, 426, 27, 815302, 2, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Daytime variant (27, seventh argument 2). It uses 168 and 340 and takes 187 and
                ' 191 as Cientifica disciplines.
                Dim _cargaCurso4 As New List(Of Double)
                ' The Sociocultural rows and their 738 hours match 416 and 421.
                CriaMatrizEDistribuicaoCurricular(426, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 187, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 191, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso4, 0)
                CriaMatrizEDistribuicaoCurricular(426, 401, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso4, 0)
                ' Curriculum 426 totals 738 + 90 + 650 = 1478 hours.
                CriaMatrizEDistribuicaoCurricular(426, 402, 0, "Tecnológica", "Tecnologias Específicas", 350, _cargaCurso4, 0)
            End If

            ' Twelve old 2013 entries are deactivated in one call after all five blocks. The call
            ' runs whether or not any block above was entered.
            DesactivaCursoOficial(2013, New Integer() {297, 298, 299, 300, 301, 302, 303, 304, 305, 306, 307, 308})

        End Sub

        ''' <summary>
        ''' This helper only deactivates eight old 2013 entries; it creates no discipline or
        ''' curriculum.
        ''' </summary>
        Private Sub CriaCursoEmpregadoRestauranteBar()
            ' The ids are not in ascending order (115 to 118, then 95 to 98).
            DesactivaCursoOficial(2013, New Integer() {115, 116, 117, 118, 95, 96, 97, 98})
        End Sub

        ''' <summary>
        ''' Registers curricula 432 to 436. The four technological disciplines, 74 to 77, are not
        ''' created in this class.
        ''' </summary>
        Private Sub CriaCursoAssistenteFamiliarApoioComunidade()

            'CURSO - 4794 Assistente Familiar e de Apoio à Comunidade  - Dual
            If (CriaCurriculosCEF("Assistente Familiar e de Apoio à Comunidade", "Assistente Familiar e de Apoio à Comunidade", 38, 432, 14,
                                       762302, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' Same per-curriculum list pattern as the other helpers under a different variable
                ' name. Every row repeats 432.
                Dim _cargaCursoDual4794 As New List(Of Double)
                ' The Sociocultural and Cientifica rows are the same as in the other Dual blocks,
                ' 1182 + 288 = 1470 hours before the Tecnológica rows.
                CriaMatrizEDistribuicaoCurricular(432, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCursoDual4794, 0)
                ' Cientifica totals 190 + 98 = 288 hours, as in the other Dual blocks.
                CriaMatrizEDistribuicaoCurricular(432, 65, 0, "Cientifica", "Ciências Aplicadas", 190, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 66, 0, "Cientifica", "Ciências Aplicadas", 98, _cargaCursoDual4794, 0)
                ' Tecnológica totals 175 + 200 + 300 + 200 = 875 hours, repeated in all five
                ' variants.
                CriaMatrizEDistribuicaoCurricular(432, 74, 0, "Tecnológica", "Tecnologias Específicas", 175, _cargaCursoDual4794, 0)
                ' Disciplines 74 to 77 are four consecutive ids. This is the only five-variant
                ' course in the class with four Tecnológica rows; the others have two or three.
                CriaMatrizEDistribuicaoCurricular(432, 75, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCursoDual4794, 0)
                CriaMatrizEDistribuicaoCurricular(432, 76, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCursoDual4794, 0)
                ' Curriculum 432 totals 1470 + 875 = 2345 hours.
                CriaMatrizEDistribuicaoCurricular(432, 77, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCursoDual4794, 0)
            End If


            'CURSO - Assistente Familiar e de Apoio à Comunidade (1º Ano)
            If (CriaCurriculosCEF("Assistente Familiar e de Apoio à Comunidade", "Assistente Familiar e de Apoio à Comunidade", 38, 433, 15,
                                   762302, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' Year one (fifth argument 15), curriculum 433, with 66 as its second Cientifica
                ' discipline.
                Dim _cargaCurso763302_1ano As New List(Of Double)
                ' The year-one Sociocultural rows again total 480 hours.
                CriaMatrizEDistribuicaoCurricular(433, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 66, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 74, 0, "Tecnológica", "Tecnologias Específicas", 175, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 75, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCurso763302_1ano, 0)
                CriaMatrizEDistribuicaoCurricular(433, 76, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso763302_1ano, 0)
                ' Curriculum 433 totals 480 + 90 + 875 = 1445 hours.
                CriaMatrizEDistribuicaoCurricular(433, 77, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCurso763302_1ano, 0)
            End If


            'CURSO - 4796 Assistente Familiar e de Apoio à Comunidade (2º Ano)
            If (CriaCurriculosCEF("Assistente Familiar e de Apoio à Comunidade", "Assistente Familiar e de Apoio à Comunidade", 38, 434, 16,
                                   762302, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' Year two (fifth argument 16). Discipline 70 becomes the second Cientifica row,
                ' and years three and the daytime variant keep it.
                Dim _cargaCurso4796_2ano As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(434, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 65, 0, "Cientifica", "Ciências Aplicadas", 210, _cargaCurso4796_2ano, 0)
                ' Discipline 70 carries 123 hours here, 21 in 435 and 45 in 436, and no other
                ' helper references it.
                CriaMatrizEDistribuicaoCurricular(434, 70, 0, "Cientifica", "Ciências Aplicadas", 123, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 74, 0, "Tecnológica", "Tecnologias Específicas", 175, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 75, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCurso4796_2ano, 0)
                CriaMatrizEDistribuicaoCurricular(434, 76, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso4796_2ano, 0)
                ' Curriculum 434 totals 1374 + 333 + 875 = 2582 hours.
                CriaMatrizEDistribuicaoCurricular(434, 77, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCurso4796_2ano, 0)
            End If


            ' CURSO - Assistente Familiar e de Apoio à Comunidade - 3º período 5191
            If (CriaCurriculosCEF("Assistente Familiar e de Apoio à Comunidade", "Assistente Familiar e de Apoio à Comunidade", 38, 435, 17,
                                  762302, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' Year three (fifth argument 17), curriculum 435. Cientifica totals 45 + 21 = 66
                ' hours.
                Dim _cargaCurso763302_3ano As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(435, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 70, 0, "Cientifica", "Ciências Aplicadas", 21, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 74, 0, "Tecnológica", "Tecnologias Específicas", 175, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 75, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCurso763302_3ano, 0)
                CriaMatrizEDistribuicaoCurricular(435, 76, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso763302_3ano, 0)
                ' Curriculum 435 totals 327 + 66 + 875 = 1268 hours.
                CriaMatrizEDistribuicaoCurricular(435, 77, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCurso763302_3ano, 0)
            End If

            ' CURSO - 9ºano - Diurno
            If (CriaCurriculosCEF("Assistente Familiar e de Apoio à Comunidade", "Assistente Familiar e de Apoio à Comunidade", 38, 436, 27, 762302, 2, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then

                ' Daytime variant (27, seventh argument 2). Cientifica uses 187 and 70 at 45 hours
                ' each.
                Dim _cargaCurso762302_9_DIURNO As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(436, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 187, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso762302_9_DIURNO, 0)
                ' The Cientifica pair here is 187 and 70, 90 hours in all. Discipline 65 is absent
                ' from this daytime block, as it is from 421 and 426.
                CriaMatrizEDistribuicaoCurricular(436, 70, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 74, 0, "Tecnológica", "Tecnologias Específicas", 175, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 75, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCurso762302_9_DIURNO, 0)
                CriaMatrizEDistribuicaoCurricular(436, 76, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso762302_9_DIURNO, 0)
                ' Curriculum 436 totals 738 + 90 + 875 = 1703 hours.
                CriaMatrizEDistribuicaoCurricular(436, 77, 0, "Tecnológica", "Tecnologias Específicas", 200, _cargaCurso762302_9_DIURNO, 0)
            End If


            ' Deactivates two old 2013 entries. The call runs after, and independently of, the
            ' five blocks above.
            DesactivaCursoOficial(2013, New Integer() {31, 32})


        End Sub

        ''' <summary>
        ''' Creates 564 to 566 before curricula 437 to 441 refer to them.
        ''' </summary>
        Private Sub CriaCursoCozinheiro()
            ' Disciplinas
            CriaDisciplina(564, "Organizacação do Serviço e Confeção de Ementas Básicas de Cozinha", "O.S.C.E.B.C.", "OSCEBC", 1, True)
            ' 565 has 225 hours in every variant of this course.
            CriaDisciplina(565, "Confeção de Ementas para Restauração Coletiva", "C.E.R.C.", "CERC", 1, True)
            ' The three CriaDisciplina calls run unconditionally, before and outside the If
            ' blocks. Disciplines 564 to 566 are therefore passed to CriaDisciplina even when none
            ' of the five CriaCurriculosCEF calls below returns True.
            CriaDisciplina(566, "Confeção de Ementas Tradicionais Portuguesas e Internacionais", "C.E.T.P.I.", "CETPI", 1, True)

            'CURSO - 4670 Cozinheiro/a (Dual)

            If (CriaCurriculosCEF("Cozinheiro/a", "Cozinheiro/a", 26, 437, 14, 811301, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' Dual variant, curriculum 437. It is reached only when CriaCurriculosCEF returns
                ' True.
                Dim _cargaCursoDual4670b As New List(Of Double)
                ' The rows from discipline 4 to 66 match the other Dual blocks, 1470 hours.
                CriaMatrizEDistribuicaoCurricular(437, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 65, 0, "Cientifica", "Ciências Aplicadas", 190, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 66, 0, "Cientifica", "Ciências Aplicadas", 98, _cargaCursoDual4670b, 0)
                ' Tecnológica totals 275 + 225 + 250 = 750 hours, the same in all five variants.
                CriaMatrizEDistribuicaoCurricular(437, 564, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCursoDual4670b, 0)
                CriaMatrizEDistribuicaoCurricular(437, 565, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCursoDual4670b, 0)
                ' Curriculum 437 totals 1470 + 750 = 2220 hours.
                CriaMatrizEDistribuicaoCurricular(437, 566, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCursoDual4670b, 0)
            End If


            ' CURSO - Cozinheiro/a 1
            If (CriaCurriculosCEF("Cozinheiro/a", "Cozinheiro/a", 26, 438, 15, 811301, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' Year one (fifth argument 15), curriculum 438.
                Dim _cargaCurso81301_1 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(438, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 66, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 564, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCurso81301_1, 0)
                CriaMatrizEDistribuicaoCurricular(438, 565, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCurso81301_1, 0)
                ' Curriculum 438 totals 480 + 90 + 750 = 1320 hours.
                CriaMatrizEDistribuicaoCurricular(438, 566, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCurso81301_1, 0)
            End If

            ' CURSO - Cozinheiro/a 2
            If (CriaCurriculosCEF("Cozinheiro/a", "Cozinheiro/a", 26, 439, 16, 811301, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' Year two (fifth argument 16). Discipline 31 is the second Cientifica row, and
                ' year three keeps it.
                Dim _cargaCurso81301_2 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(439, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 65, 0, "Cientifica", "Ciências Aplicadas", 210, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 31, 0, "Cientifica", "Ciências Aplicadas", 123, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 564, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCurso81301_2, 0)
                CriaMatrizEDistribuicaoCurricular(439, 565, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCurso81301_2, 0)
                ' Curriculum 439 totals 1374 + 333 + 750 = 2457 hours.
                CriaMatrizEDistribuicaoCurricular(439, 566, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCurso81301_2, 0)
            End If

            ' CURSO - Cozinheiro/a 3
            If (CriaCurriculosCEF("Cozinheiro/a", "Cozinheiro/a", 26, 440, 17, 811301, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' Year three (fifth argument 17), curriculum 440. Its second Cientifica row, 31,
                ' drops to 21 hours, as in the other year-three blocks.
                Dim _cargaCurso81301_3 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(440, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 31, 0, "Cientifica", "Ciências Aplicadas", 21, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 564, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCurso81301_3, 0)
                CriaMatrizEDistribuicaoCurricular(440, 565, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCurso81301_3, 0)
                ' Curriculum 440 totals 327 + 66 + 750 = 1143 hours.
                CriaMatrizEDistribuicaoCurricular(440, 566, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCurso81301_3, 0)
            End If

            ' CURSO - Cozinheiro/a - Diurno 1
            If (CriaCurriculosCEF("Cozinheiro/a", "Cozinheiro/a", 26, 441, 27, 811301, 2, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' Daytime variant (27, seventh argument 2). It keeps 65 as its first Cientifica
                ' row and adds 187, whereas the Massagista and Manicura daytime blocks drop 65.
                Dim _cargaCurso81301_dia As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(441, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso81301_dia, 0)
                ' Discipline 187 at 45 hours, with 65 at 45, keeps the daytime Cientifica total at
                ' 90, the same as in 416, 421, 426 and 436.
                CriaMatrizEDistribuicaoCurricular(441, 187, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 564, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCurso81301_dia, 0)
                CriaMatrizEDistribuicaoCurricular(441, 565, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCurso81301_dia, 0)
                ' Curriculum 441 totals 738 + 90 + 750 = 1578 hours.
                CriaMatrizEDistribuicaoCurricular(441, 566, 0, "Tecnológica", "Tecnologias Específicas", 250, _cargaCurso81301_dia, 0)
            End If

            ' Deactivates four old 2013 entries after the five curricula.
            DesactivaCursoOficial(2013, New Integer() {91, 92, 93, 94})

        End Sub

        ''' <summary>
        ''' Creates only discipline 567. The other two technological disciplines, 180 and 181, are
        ''' not created in this class. Curricula 442 to 446 follow.
        ''' </summary>
        Private Sub CriaCursoCarpinteiroLimpos()
            ' Disciplinas
            CriaDisciplina(567, "Portas e Janelas com Aro, Assentamentos e Revestimentos", "P.J.A.A.R.", "PJAAR", 1, True)

            ' CURSO - 3904 Carpinteiro/a de Limpos (Dual)
            If (CriaCurriculosCEF("Carpinteiro/a de Limpos", "Carpinteiro/a de Limpos", 18, 442, 14, 543302, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then

                ' Dual variant, curriculum 442. Every row repeats that id.
                Dim _cargaCras3904 As New List(Of Double)
                ' The shared Sociocultural and Cientifica rows total 1470 hours, as in every Dual
                ' block of this class.
                CriaMatrizEDistribuicaoCurricular(442, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 65, 0, "Cientifica", "Ciências Aplicadas", 190, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 66, 0, "Cientifica", "Ciências Aplicadas", 98, _cargaCras3904, 0)
                ' Tecnológica totals 275 + 325 + 225 = 825 hours, repeated in all five variants.
                CriaMatrizEDistribuicaoCurricular(442, 180, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCras3904, 0)
                CriaMatrizEDistribuicaoCurricular(442, 181, 0, "Tecnológica", "Tecnologias Específicas", 325, _cargaCras3904, 0)
                ' Discipline 567, the only one this helper creates, is the last Tecnológica row.
                ' Curriculum 442 totals 1470 + 825 = 2295 hours, the same as 412 even though the
                ' Tecnológica disciplines differ.
                CriaMatrizEDistribuicaoCurricular(442, 567, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3904, 0)
            End If

            ' CURSO - 3904 Carpinteiro/a de Limpos 1
            If (CriaCurriculosCEF("Carpinteiro/a de Limpos", "Carpinteiro/a de Limpos", 18, 443, 15, 543302, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then

                ' Year one (fifth argument 15), curriculum 443, with the same year-one hours as
                ' 413.
                Dim _cargaCras3904_1 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(443, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 66, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 180, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCras3904_1, 0)
                CriaMatrizEDistribuicaoCurricular(443, 181, 0, "Tecnológica", "Tecnologias Específicas", 325, _cargaCras3904_1, 0)
                ' Curriculum 443 totals 480 + 90 + 825 = 1395 hours.
                CriaMatrizEDistribuicaoCurricular(443, 567, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3904_1, 0)
            End If

            ' CURSO - 3904 Carpinteiro/a de Limpos 2
            If (CriaCurriculosCEF("Carpinteiro/a de Limpos", "Carpinteiro/a de Limpos", 18, 444, 16, 543302, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then

                ' Year two (fifth argument 16) uses discipline 32 as its second Cientifica row.
                ' Year three and the daytime variant switch to 431.
                Dim _cargaCras3904_2 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(444, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 65, 0, "Cientifica", "Ciências Aplicadas", 210, _cargaCras3904_2, 0)
                ' Discipline 32 appears only in this block; from year three on, 431 takes its
                ' place.
                CriaMatrizEDistribuicaoCurricular(444, 32, 0, "Cientifica", "Ciências Aplicadas", 123, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 180, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCras3904_2, 0)
                CriaMatrizEDistribuicaoCurricular(444, 181, 0, "Tecnológica", "Tecnologias Específicas", 325, _cargaCras3904_2, 0)
                ' Curriculum 444 totals 1374 + 333 + 825 = 2532 hours.
                CriaMatrizEDistribuicaoCurricular(444, 567, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3904_2, 0)
            End If

            ' CURSO - 3904 Carpinteiro/a de Limpos 3
            If (CriaCurriculosCEF("Carpinteiro/a de Limpos", "Carpinteiro/a de Limpos", 18, 445, 17, 543302, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then

                ' Year three (fifth argument 17), curriculum 445, with its own list.
                Dim _cargaCras3904_3 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(445, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3904_3, 0)
                ' From year three on, 431 replaces 32. The second Cientifica discipline therefore
                ' changes between years two and three in this course.
                CriaMatrizEDistribuicaoCurricular(445, 431, 0, "Cientifica", "Ciências Aplicadas", 21, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 180, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCras3904_3, 0)
                CriaMatrizEDistribuicaoCurricular(445, 181, 0, "Tecnológica", "Tecnologias Específicas", 325, _cargaCras3904_3, 0)
                ' Curriculum 445 totals 327 + 66 + 825 = 1218 hours.
                CriaMatrizEDistribuicaoCurricular(445, 567, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3904_3, 0)
            End If

            ' CURSO - 9ºano - Diurno
            If (CriaCurriculosCEF("Carpinteiro/a de Limpos", "Carpinteiro/a de Limpos", 18, 446, 27, 543302, 2, 0, True, "Despacho Conjunto Nº 453/2004")) Then

                ' Daytime variant (27, seventh argument 2). Cientifica uses 65 and 431 at 45 hours
                ' each.
                Dim _cargaCras3904_diurno As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(446, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 431, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 180, 0, "Tecnológica", "Tecnologias Específicas", 275, _cargaCras3904_diurno, 0)
                CriaMatrizEDistribuicaoCurricular(446, 181, 0, "Tecnológica", "Tecnologias Específicas", 325, _cargaCras3904_diurno, 0)
                ' Curriculum 446 totals 738 + 90 + 825 = 1653 hours, the same as 416.
                CriaMatrizEDistribuicaoCurricular(446, 567, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3904_diurno, 0)
            End If

            ' Deactivates four old 2013 entries.
            DesactivaCursoOficial(2013, New Integer() {148, 149, 150, 151})

        End Sub

        ''' <summary>
        ''' Registers curricula 447 to 451 and creates no disciplines. 79, 80 and 516 are not
        ''' created in this class.
        ''' </summary>
        Private Sub CriaCursoElectricistaInstalacoes()
            ' CURSO - Electricista de biendes CRAS:3903 (Dual)
            If (CriaCurriculosCEF("Electricista de Instalações", "Electricista de Instalações", 12, 447, 14, 522301, 1, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then
                ' Dual variant (fifth argument 14), curriculum 447, with its own list. The
                ' Sociocultural and Cientifica rows below are the standard Dual set worth 1470
                ' hours.
                Dim _cargaCras3903 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(447, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 65, 0, "Cientifica", "Ciências Aplicadas", 190, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 66, 0, "Cientifica", "Ciências Aplicadas", 98, _cargaCras3903, 0)
                ' Tecnológica totals 375 + 225 + 225 = 825 hours, unchanged across the five
                ' variants.
                CriaMatrizEDistribuicaoCurricular(447, 79, 0, "Tecnológica", "Tecnologias Específicas", 375, _cargaCras3903, 0)
                CriaMatrizEDistribuicaoCurricular(447, 80, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903, 0)
                ' Discipline 79 at 375 hours ties with 517 and 570 as the second largest single
                ' row in the class, after 404 at 400. Curriculum 447 totals 1470 + 825 = 2295
                ' hours.
                CriaMatrizEDistribuicaoCurricular(447, 516, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903, 0)
            End If

            ' CURSO - Electricista de biendes CRAS:3903 1º Ano
            If (CriaCurriculosCEF("Electricista de Instalações", "Electricista de Instalações", 12, 448, 15, 522301, 1, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then
                ' Year one (fifth argument 15), curriculum 448.
                Dim _cargaCras3903_1 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(448, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 66, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 79, 0, "Tecnológica", "Tecnologias Específicas", 375, _cargaCras3903_1, 0)
                CriaMatrizEDistribuicaoCurricular(448, 80, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903_1, 0)
                ' Curriculum 448 totals 480 + 90 + 825 = 1395 hours.
                CriaMatrizEDistribuicaoCurricular(448, 516, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903_1, 0)
            End If

            ' CURSO - Electricista de biendes CRAS:3903 2º Ano
            If (CriaCurriculosCEF("Electricista de Instalações", "Electricista de Instalações", 12, 449, 16, 522301, 1, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then
                ' Year two (fifth argument 16) already uses 431, so years two and three and the
                ' daytime variant share it.
                Dim _cargaCras3903_2 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(449, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 65, 0, "Cientifica", "Ciências Aplicadas", 210, _cargaCras3903_2, 0)
                ' Discipline 431 carries 123 hours here. It is the one Cientifica discipline
                ' shared by the Carpinteiro, Electricista and maintenance courses.
                CriaMatrizEDistribuicaoCurricular(449, 431, 0, "Cientifica", "Ciências Aplicadas", 123, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 79, 0, "Tecnológica", "Tecnologias Específicas", 375, _cargaCras3903_2, 0)
                CriaMatrizEDistribuicaoCurricular(449, 80, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903_2, 0)
                ' Curriculum 449 totals 1374 + 333 + 825 = 2532 hours.
                CriaMatrizEDistribuicaoCurricular(449, 516, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903_2, 0)
            End If

            ' CURSO - Electricista de biendes CRAS:3903 3º Ano
            If (CriaCurriculosCEF("Electricista de Instalações", "Electricista de Instalações", 12, 450, 17, 522301, 1, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Year three (fifth argument 17), curriculum 450.
                Dim _cargaCras3903_3 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(450, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 431, 0, "Cientifica", "Ciências Aplicadas", 21, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 79, 0, "Tecnológica", "Tecnologias Específicas", 375, _cargaCras3903_3, 0)
                CriaMatrizEDistribuicaoCurricular(450, 80, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903_3, 0)
                ' Curriculum 450 totals 327 + 66 + 825 = 1218 hours.
                CriaMatrizEDistribuicaoCurricular(450, 516, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903_3, 0)
            End If

            ' CURSO - Electricista de biendes Nova versão Desp. Conjunto 123/2010 2010/06/28
            If (CriaCurriculosCEF("Electricista de Instalações", "Electricista de Instalações", 12, 451, 27, 522301, 2, 0, True,
                                  "Despacho Conjunto Nº 453/2004")) Then
                ' Daytime variant (27, seventh argument 2), curriculum 451.
                Dim _cargaCras3903_9 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(451, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 431, 0, "Cientifica", "Ciências Aplicadas", 45, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 79, 0, "Tecnológica", "Tecnologias Específicas", 375, _cargaCras3903_9, 0)
                CriaMatrizEDistribuicaoCurricular(451, 80, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903_9, 0)
                ' Curriculum 451 totals 738 + 90 + 825 = 1653 hours.
                CriaMatrizEDistribuicaoCurricular(451, 516, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCras3903_9, 0)
            End If


            ' Seven ids, not in ascending order: 361 to 363, then 33 to 36.
            DesactivaCursoOficial(2013, New Integer() {361, 362, 363, 33, 34, 35, 36})

        End Sub

        ''' <summary>
        ''' Creates 568 and 569, then only two curricula: 452 (fifth argument 23) and 453 (24), both
        ''' with seventh argument 2. There is no Dual or yearly variant for this course.
        ''' </summary>
        Private Sub CriaCursoTecnicoManutencaoIndustrialMetalurgiaMetalomecanica()
            ' Disciplinas
            CriaDisciplina(568, "Instalações Elétricas e Máquinas Elétricas", "I.E.M.E.", "IEME", 1, True)
            ' As in the other helpers, both CriaDisciplina calls run before and outside the If
            ' blocks, so 568 and 569 are passed to CriaDisciplina whatever CriaCurriculosCEF
            ' returns below.
            CriaDisciplina(569, "Circuitos Eletromecânicos, Controlo e Automação Industrial", "C.E.C.A.I.", "CECAI", 1, True)

            ' Configuração corrigida conforme Desp Conj 123 / 2010
            If (CriaCurriculosCEF("Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica",
                                  "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 11, 452, 23, 521317, 2, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then
                ' The only block here with three Cientifica rows: 192 + 96 + 96 = 384 hours.
                Dim _cargaCrasMetal9 As New List(Of Double)
                ' The Sociocultural rows of 452 are the same as in the daytime blocks, 738 hours,
                ' although this curriculum passes 23 rather than 27 as its fifth argument.
                CriaMatrizEDistribuicaoCurricular(452, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 65, 0, "Cientifica", "Ciências Aplicadas", 192, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 431, 0, "Cientifica", "Ciências Aplicadas", 96, _cargaCrasMetal9, 0)
                ' Discipline 341 is used only here; curriculum 453 keeps 65 and 431 but drops it.
                CriaMatrizEDistribuicaoCurricular(452, 341, 0, "Cientifica", "Ciências Aplicadas", 96, _cargaCrasMetal9, 0)
                ' Four Tecnológica rows total 375 + 225 + 300 + 150 = 1050 hours. 517 and 520 are
                ' not created in this class, and curriculum 453 repeats the same four rows.
                CriaMatrizEDistribuicaoCurricular(452, 517, 0, "Tecnológica", "Tecnologias Específicas", 375, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 568, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCrasMetal9, 0)
                CriaMatrizEDistribuicaoCurricular(452, 569, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCrasMetal9, 0)
                ' Curriculum 452 totals 738 + 384 + 1050 = 2172 hours.
                CriaMatrizEDistribuicaoCurricular(452, 520, 0, "Tecnológica", "Tecnologias Específicas", 150, _cargaCrasMetal9, 0)
            End If

            ' CURSO - 1500 Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica 4º Período Diurno
            If (CriaCurriculosCEF("Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica",
                                  "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 11, 453, 24, 521317, 2, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then

                ' A shorter matrix of ten rows, with no rows for 13 to 16 or 71. Sociocultural
                ' totals 45 + 30 + 30 + 45 = 150 hours.
                Dim _cargaCrasMetal10 As New List(Of Double)
                ' Discipline 168 drops from 192 hours in 452 to 45 here, while 340 rises from 21
                ' to 30.
                CriaMatrizEDistribuicaoCurricular(453, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCrasMetal10, 0)
                CriaMatrizEDistribuicaoCurricular(453, 340, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCrasMetal10, 0)
                CriaMatrizEDistribuicaoCurricular(453, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCrasMetal10, 0)
                ' Discipline 20 has 45 hours here. The rows for 13 to 16 and 71 are absent, so no
                ' row in this curriculum passes 21 as the third argument.
                CriaMatrizEDistribuicaoCurricular(453, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, _cargaCrasMetal10, 0)
                ' Cientifica totals 90 + 90 = 180 hours.
                CriaMatrizEDistribuicaoCurricular(453, 65, 0, "Cientifica", "Ciências Aplicadas", 90, _cargaCrasMetal10, 0)
                ' Disciplines 65 and 431 carry 90 hours each here, against 192 and 96 in 452.
                CriaMatrizEDistribuicaoCurricular(453, 431, 0, "Cientifica", "Ciências Aplicadas", 90, _cargaCrasMetal10, 0)
                CriaMatrizEDistribuicaoCurricular(453, 517, 0, "Tecnológica", "Tecnologias Específicas", 375, _cargaCrasMetal10, 0)
                CriaMatrizEDistribuicaoCurricular(453, 568, 0, "Tecnológica", "Tecnologias Específicas", 225, _cargaCrasMetal10, 0)
                CriaMatrizEDistribuicaoCurricular(453, 569, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCrasMetal10, 0)
                ' Curriculum 453 totals 150 + 180 + 1050 = 1380 hours. The Tecnológica rows are
                ' more than three quarters of that total.
                CriaMatrizEDistribuicaoCurricular(453, 520, 0, "Tecnológica", "Tecnologias Específicas", 150, _cargaCrasMetal10, 0)

            End If

            ' Deactivates three old 2013 entries.
            DesactivaCursoOficial(2013, New Integer() {364, 365, 366})

        End Sub

        ''' <summary>
        ''' Creates 570 to 572, then curricula 454 (fifth argument 23) and 455 (24). This is the
        ''' same two-curriculum shape as the maintenance course.
        ''' </summary>
        Private Sub CriaCursoTecnicoAdministrativo()

            ' Disciplinas
            CriaDisciplina(570, "Técnicas de Organização Administrativa e Documental", "T.O.A.D.", "TOAD", 1, True)
            ' 571 has 350 hours in both curricula of this course.
            CriaDisciplina(571, "Gestão e Documentação Comercial", "G.D.C.", "GDC", 1, True)
            ' The three CriaDisciplina calls run unconditionally ahead of both If blocks, so 570
            ' to 572 are passed to CriaDisciplina even if neither curriculum block below is
            ' entered.
            CriaDisciplina(572, "Gestão de Recursos Humanos e Contabilidade", "G.R.H.C.", "GRHC", 1, True)

            ' Configuração conforme DESPACHO CONJUNTO Nº 123/2010 de 28/06/2010
            If (CriaCurriculosCEF("Técnico/a Administrativo", "Técnico/a Administrativo", 35, 454, 23, 346302, 2, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then
                ' Fifth argument 23, curriculum 454, with its own list. The Sociocultural rows
                ' below match 452 row for row, 738 hours.
                Dim _cargaCurso34630_2_9 As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(454, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _cargaCurso34630_2_9, 0)
                CriaMatrizEDistribuicaoCurricular(454, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso34630_2_9, 0)
                CriaMatrizEDistribuicaoCurricular(454, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso34630_2_9, 0)
                CriaMatrizEDistribuicaoCurricular(454, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso34630_2_9, 0)
                CriaMatrizEDistribuicaoCurricular(454, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _cargaCurso34630_2_9, 0)
                CriaMatrizEDistribuicaoCurricular(454, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso34630_2_9, 0)
                CriaMatrizEDistribuicaoCurricular(454, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, _cargaCurso34630_2_9, 0)
                CriaMatrizEDistribuicaoCurricular(454, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso34630_2_9, 0)
                ' Discipline 20 at 90 hours matches the daytime blocks, making the Cidadania e
                ' Sociedade area of 454 21 + 21 + 30 + 90 = 162 hours.
                CriaMatrizEDistribuicaoCurricular(454, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, _cargaCurso34630_2_9, 0)
                ' Cientifica totals 192 + 96 + 96 = 384 hours, the same total as curriculum 452.
                CriaMatrizEDistribuicaoCurricular(454, 65, 0, "Cientifica", "Ciências Aplicadas", 192, _cargaCurso34630_2_9, 0)
                ' Discipline 374 appears only here; curriculum 455 keeps 65 and 359 but not 374.
                CriaMatrizEDistribuicaoCurricular(454, 374, 0, "Cientifica", "Ciências Aplicadas", 96, _cargaCurso34630_2_9, 0)
                CriaMatrizEDistribuicaoCurricular(454, 359, 0, "Cientifica", "Ciências Aplicadas", 96, _cargaCurso34630_2_9, 0)
                ' Tecnológica totals 375 + 350 + 300 = 1025 hours, repeated unchanged in
                ' curriculum 455.
                CriaMatrizEDistribuicaoCurricular(454, 570, 0, "Tecnológica", "Tecnologias Específicas", 375, _cargaCurso34630_2_9, 0)
                CriaMatrizEDistribuicaoCurricular(454, 571, 0, "Tecnológica", "Tecnologias Específicas", 350, _cargaCurso34630_2_9, 0)
                ' Curriculum 454 totals 738 + 384 + 1025 = 2147 hours. That is 25 fewer than 452,
                ' because its Tecnológica rows total 1025 against 1050.
                CriaMatrizEDistribuicaoCurricular(454, 572, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso34630_2_9, 0)
            End If

            ' CURSO - 364 Técnico/a Administrativo 4º Período Diurno
            If (CriaCurriculosCEF("Técnico/a Administrativo", "Técnico/a Administrativo", 35, 455, 24, 346302, 2, 0,
                                  True, "Despacho Conjunto Nº 453/2004")) Then
                ' Curriculum 455 has nine rows. Cientifica totals 90 + 90 = 180 hours, as in 453.
                Dim _cargaCurso34630_2_9_4 As New List(Of Double)
                ' The four Sociocultural rows have the same ids and hours as in 453, 150 hours in
                ' total.
                CriaMatrizEDistribuicaoCurricular(455, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _cargaCurso34630_2_9_4, 0)
                CriaMatrizEDistribuicaoCurricular(455, 340, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso34630_2_9_4, 0)
                CriaMatrizEDistribuicaoCurricular(455, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _cargaCurso34630_2_9_4, 0)
                CriaMatrizEDistribuicaoCurricular(455, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, _cargaCurso34630_2_9_4, 0)
                CriaMatrizEDistribuicaoCurricular(455, 65, 0, "Cientifica", "Ciências Aplicadas", 90, _cargaCurso34630_2_9_4, 0)
                ' Discipline 359 at 90 hours is the second Cientifica row here, in the position
                ' that 431 holds in curriculum 453.
                CriaMatrizEDistribuicaoCurricular(455, 359, 0, "Cientifica", "Ciências Aplicadas", 90, _cargaCurso34630_2_9_4, 0)
                CriaMatrizEDistribuicaoCurricular(455, 570, 0, "Tecnológica", "Tecnologias Específicas", 375, _cargaCurso34630_2_9_4, 0)
                CriaMatrizEDistribuicaoCurricular(455, 571, 0, "Tecnológica", "Tecnologias Específicas", 350, _cargaCurso34630_2_9_4, 0)
                ' Curriculum 455 totals 150 + 180 + 1025 = 1355 hours.
                CriaMatrizEDistribuicaoCurricular(455, 572, 0, "Tecnológica", "Tecnologias Específicas", 300, _cargaCurso34630_2_9_4, 0)
            End If

            ' Deactivates three old 2013 entries.
            DesactivaCursoOficial(2013, New Integer() {265, 266, 267})

        End Sub


        ''' <summary>
        ''' Returns a constant with the same digits as the class name Regular_2012148.
        ''' </summary>
        Public Overloads Overrides Function Version() As String
            ' The value is a string literal and is not computed from the class name, so renaming
            ' the class leaves it unchanged, and every call returns the same string.
            Return "2012.148"
        End Function


        ''' <summary>
        ''' Places this step against the Regular database.
        ''' </summary>
        Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                ' The property has only a getter and returns the same member of the shared BdItem
                ' enum on every read, so its target cannot be changed at run time.
                Return InovarMais.Core.Shared.BdItem.Regular
            End Get
        End Property

        ''' <summary>
        ''' A fixed timestamp built on every read. It never reads the clock, so it is the same on
        ''' every run.
        ''' </summary>
        Public ReadOnly Property CreatedOn() As System.DateTime Implements IUpdateBD.CreatedOn
            Get
                ' No DateTimeKind argument is passed, so the value's Kind is Unspecified. Only the
                ' six literals determine the result, which is why the timestamp does not depend on
                ' the machine's time zone or clock.
                Return New DateTime(2014, 2, 18, 10, 6, 0)
            End Get
        End Property

        ''' <summary>
        ''' IUpdateBD entry point. It passes pkEscola straight to the base class's MotherRun and
        ''' adds no logic of its own.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Whatever MotherRun does with pkEscola, ChildRun in this class never reads that
            ' parameter. None of its ten helper calls receives it, so the ids and hours it passes
            ' are the same for any value of pkEscola.
            MotherRun(pkEscola)
        End Sub

    End Class
End Namespace
