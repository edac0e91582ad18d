Imports InovarMais.Core
Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Subjects 401 to 404 are created first so that they exist before the matrix lines below refer
    ''' to them by code.
    ''' </summary>
    Private Sub Actualiza_2012_09_21_17_10_00()
        ' The code given here (401 to 404) is the value used as the second argument of
        ' CriaMatrizEDistribuicaoCurricular below. Changing a code means changing every matrix
        ' line that uses it.
        CriaNovasDisciplinas(401, "Cuidados de Epilação/Depilação", "C.E.D.", "CED", 1)
        ' Subject 402 is used only by the Manicura-Pedicura blocks (297 to 300) and the combined
        ' blocks (305 to 308). Subjects 403 and 404 are used only by the Massagista de Estética
        ' blocks (301 to 304) and the combined ones. 401 is the only new subject that every block
        ' uses.
        CriaNovasDisciplinas(402, "Cuidados de Mãos, Pés e Unhas", "C.M.P.U.", "CMPU", 1)
        ' All four calls pass the same final argument, 1. Each subject gets two short forms built
        ' from the same initials, one with dots and one without.
        CriaNovasDisciplinas(403, "Cuidados de Rosto", "C.R.", "CR", 1)
        ' Codes 401 to 404 appear only on Tecnológica lines. No other line in any block uses a
        ' subject code above 73.
        CriaNovasDisciplinas(404, "Cuidados de Corpo", "C.C.", "CC", 1)

        'Manicura e Pedicura
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Manicura-Pedicura", 29, 297, 14, 815302, 1, 0) Then
            ' Matrix lines run only when CriaCurriculosCEF returns True; on False, none of this
            ' curriculum's lines are written. Each block makes a new, empty list and passes that
            ' one instance to all of its lines, so anything a call adds to it is seen by the later
            ' calls of the same block but never by another curriculum.
            Dim pesosFormativa As New List(Of Double)
            ' The first argument must equal the curriculum id passed to CriaCurriculosCEF just
            ' above (297 here). Each block repeats its own id on every line, so copying a block
            ' means changing all of them.
            CriaMatrizEDistribuicaoCurricular(297, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, pesosFormativa)
            ' Subjects 13 to 16 are the only ones given 21 as the third argument, in every
            ' curriculum; all other lines pass 0.
            CriaMatrizEDistribuicaoCurricular(297, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            ' Subjects 13 to 16 carry equal hours to one another in every block: 96 in year 14, 45
            ' in year 15, 192 in year 16 and 45 in year 17. Here they make 384 of the 768 Línguas,
            ' Cultura e Comunicação hours (288 + 4 × 96 + 96).
            CriaMatrizEDistribuicaoCurricular(297, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(297, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(297, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            ' Subject 71 is the last Línguas, Cultura e Comunicação line in every block. Its hours
            ' run 96, 45, 96, 21 across years 14 to 17.
            CriaMatrizEDistribuicaoCurricular(297, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            ' Cidadania e Sociedade totals 192 + 30 + 192 = 414 hours here. Added to the 768
            ' above, that gives 1182 sociocultural hours for the year-14 curriculum. Subject 72
            ' runs 192, 90, 192, 21 over years 14 to 17.
            CriaMatrizEDistribuicaoCurricular(297, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(297, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            ' Subject 20 follows 73 in every block. Its hours run 192, 45, 96, 30 across years 14
            ' to 17, so it matches subject 72 only in year 14.
            CriaMatrizEDistribuicaoCurricular(297, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, pesosFormativa)
            ' The area text is passed exactly as written. Every scientific line in the file uses
            ' this unaccented form, while every technological line passes Tecnológica with its
            ' accent.
            CriaMatrizEDistribuicaoCurricular(297, 65, 0, "Cientifica", "Ciências Aplicadas", 190, pesosFormativa)
            ' Subject 66 appears only in the year-14 and year-15 blocks, with 98 and then 45
            ' hours. Scientific hours here are 190 + 98 = 288.
            CriaMatrizEDistribuicaoCurricular(297, 66, 0, "Cientifica", "Ciências Aplicadas", 98, pesosFormativa)
            ' With 401 and 402 added, this curriculum reaches 1182 + 288 + 625 = 2095 hours in
            ' all.
            CriaMatrizEDistribuicaoCurricular(297, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            ' 402 closes every Manicura-Pedicura block. Such a block has 13 lines, against 14 in a
            ' Massagista de Estética block and 15 in a combined one. Lines keep the same subject
            ' order in every block. Each call receives the same list in turn, so reordering lines
            ' changes which earlier calls a later one can see in it.
            CriaMatrizEDistribuicaoCurricular(297, 402, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
        ' The four curricula of a course differ only in their id and in the fifth argument, which
        ' is 14, 15, 16 and 17, one per school year. The ids run 297–300, 301–304 and 305–308, in
        ' that order.
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Manicura-Pedicura", 29, 298, 15, 815302, 1, 0) Then
            ' Every block declares its own pesosFormativa. Each Dim is local to its If, so the
            ' declarations never clash and no list outlives its End If.
            Dim pesosFormativa As New List(Of Double)
            ' Most year-15 hours are lower than year 14 (subject 4: 288 then 90, then 192 in year
            ' 16 and 45 in year 17). Subject 73 keeps 30 hours in every year of every course.
            CriaMatrizEDistribuicaoCurricular(298, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, pesosFormativa)
            ' Year 15 cuts subjects 13 to 16 to 45 hours each, 180 together. Línguas, Cultura e
            ' Comunicação totals 90 + 180 + 45 = 315.
            CriaMatrizEDistribuicaoCurricular(298, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(298, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(298, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(298, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(298, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            ' Cidadania e Sociedade totals 90 + 30 + 45 = 165. That gives 315 + 165 = 480
            ' sociocultural hours in year 15, against 1182 in year 14.
            CriaMatrizEDistribuicaoCurricular(298, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(298, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(298, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, pesosFormativa)
            ' Both scientific subjects get 45 hours in year 15, 90 in total. With 480
            ' sociocultural and 625 technological hours, this curriculum sums to 1195.
            CriaMatrizEDistribuicaoCurricular(298, 65, 0, "Cientifica", "Ciências Aplicadas", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(298, 66, 0, "Cientifica", "Ciências Aplicadas", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(298, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(298, 402, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
        ' Year-16 block, id 299. Its sociocultural hours are the highest of the four years: 192 +
        ' 4 × 192 + 96 = 1056 in Línguas, Cultura e Comunicação and 192 + 30 + 96 = 318 in
        ' Cidadania e Sociedade, 1374 in all.
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Manicura-Pedicura", 29, 299, 16, 815302, 1, 0) Then
            Dim pesosFormativa As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(299, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(299, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(299, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(299, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(299, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            ' Subject 71 stays at 96 while 13 to 16 rise to 192. It is the only line of its group
            ' whose hours equal its year-14 value.
            CriaMatrizEDistribuicaoCurricular(299, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(299, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(299, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(299, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, pesosFormativa)
            ' Subject 65 reaches 210 hours in year 16, its highest of the four years. With subject
            ' 31 below, scientific hours come to 210 + 123 = 333.
            CriaMatrizEDistribuicaoCurricular(299, 65, 0, "Cientifica", "Ciências Aplicadas", 210, pesosFormativa)
            ' In the year-16 and year-17 curricula, subject 31 takes the place of 66 in Ciências
            ' Aplicadas. Here it has 123 hours, against 98 for subject 66 in year 14.
            CriaMatrizEDistribuicaoCurricular(299, 31, 0, "Cientifica", "Ciências Aplicadas", 123, pesosFormativa)
            ' Technological hours are the same in every year of every course: 401 has 285, 402 has
            ' 340, 403 has 260 and 404 has 340. For Manicura-Pedicura that is 285 + 340 = 625
            ' hours per curriculum.
            CriaMatrizEDistribuicaoCurricular(299, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            ' Year 16 sums to 1374 + 333 + 625 = 2332 hours, the largest of the four
            ' Manicura-Pedicura curricula.
            CriaMatrizEDistribuicaoCurricular(299, 402, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
        ' Year-17 block, id 300, and the smallest of the four. It has 45 + 4 × 45 + 21 = 246 hours
        ' in Línguas, Cultura e Comunicação and 21 + 30 + 30 = 81 in Cidadania e Sociedade, 327
        ' sociocultural in all.
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Manicura-Pedicura", 29, 300, 17, 815302, 1, 0) Then
            Dim pesosFormativa As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(300, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            ' Subjects 71 and 72 drop to 21 hours in year 17, the lowest sociocultural value
            ' anywhere in the file. Subjects 73 and 20 both get 30.
            CriaMatrizEDistribuicaoCurricular(300, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 65, 0, "Cientifica", "Ciências Aplicadas", 45, pesosFormativa)
            ' Subject 31 falls from 123 in year 16 to 21 here. Scientific hours are then 45 + 21 =
            ' 66, and the curriculum totals 327 + 66 + 625 = 1018.
            CriaMatrizEDistribuicaoCurricular(300, 31, 0, "Cientifica", "Ciências Aplicadas", 21, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(300, 402, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If

        'Massagista
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Massagista de Estética", 29, 301, 14, 815302, 1, 0) Then
            ' Massagista de Estética uses 401, 403 and 404 but not 402, giving 285 + 260 + 340 =
            ' 885 technological hours.
            Dim pesosFormativa As New List(Of Double)
            ' Every sociocultural and scientific line of this block repeats the year-14
            ' Manicura-Pedicura block with only the curriculum id changed. A change to one of
            ' those hours has to be made here, in block 297 and in block 305 to keep them equal.
            CriaMatrizEDistribuicaoCurricular(301, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 65, 0, "Cientifica", "Ciências Aplicadas", 190, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 66, 0, "Cientifica", "Ciências Aplicadas", 98, pesosFormativa)
            ' From here the Massagista block parts from Manicura-Pedicura. It skips 402 and
            ' follows 401 with 403 and 404, keeping the technological subjects in code order.
            CriaMatrizEDistribuicaoCurricular(301, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(301, 403, 0, "Tecnológica", "Tecnologias Específicas", 260, pesosFormativa)
            ' The year-14 total here is 1182 + 288 + 885 = 2355 hours. That is 260 more than
            ' curriculum 297, because 403 and 404 together exceed 402 by 260 + 340 − 340 = 260.
            CriaMatrizEDistribuicaoCurricular(301, 404, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
        ' Year-15 Massagista curriculum, id 302: 480 + 90 + 885 = 1455 hours, again 260 above its
        ' Manicura-Pedicura counterpart.
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Massagista de Estética", 29, 302, 15, 815302, 1, 0) Then
            Dim pesosFormativa As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(302, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 65, 0, "Cientifica", "Ciências Aplicadas", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 66, 0, "Cientifica", "Ciências Aplicadas", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 403, 0, "Tecnológica", "Tecnologias Específicas", 260, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(302, 404, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
        ' Year-16 Massagista curriculum, id 303: 1374 + 333 + 885 = 2592 hours.
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Massagista de Estética", 29, 303, 16, 815302, 1, 0) Then
            Dim pesosFormativa As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(303, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 65, 0, "Cientifica", "Ciências Aplicadas", 210, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 31, 0, "Cientifica", "Ciências Aplicadas", 123, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 403, 0, "Tecnológica", "Tecnologias Específicas", 260, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(303, 404, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
        ' Year-17 Massagista curriculum, id 304: 327 + 66 + 885 = 1278 hours.
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Massagista de Estética", 29, 304, 17, 815302, 1, 0) Then
            Dim pesosFormativa As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(304, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 65, 0, "Cientifica", "Ciências Aplicadas", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 31, 0, "Cientifica", "Ciências Aplicadas", 21, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 403, 0, "Tecnológica", "Tecnologias Específicas", 260, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(304, 404, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If

        'Manicura e Pedicura / Massagista
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Manicura-Pedicura/Massagista de Estética", 29, 305, 14, 815302, 1, 0) Then
            ' The combined course carries all four new subjects, for 285 + 340 + 260 + 340 = 1225
            ' technological hours. Its sociocultural and scientific hours match those of the
            ' single courses of the same year.
            Dim pesosFormativa As New List(Of Double)
            ' Combined year 14, id 305: 1182 + 288 + 1225 = 2695 hours. That is 600 more than 297
            ' (the 260 + 340 of 403 and 404) and 340 more than 301 (the hours of 402).
            CriaMatrizEDistribuicaoCurricular(305, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 65, 0, "Cientifica", "Ciências Aplicadas", 190, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 66, 0, "Cientifica", "Ciências Aplicadas", 98, pesosFormativa)
            ' The technological lines run 401, 402, 403, 404. This block is therefore the
            ' Manicura-Pedicura list followed by the two subjects only Massagista uses.
            CriaMatrizEDistribuicaoCurricular(305, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 402, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 403, 0, "Tecnológica", "Tecnologias Específicas", 260, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(305, 404, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
        ' Combined year 15, id 306: 480 + 90 + 1225 = 1795 hours.
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Manicura-Pedicura/Massagista de Estética", 29, 306, 15, 815302, 1, 0) Then
            Dim pesosFormativa As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(306, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 65, 0, "Cientifica", "Ciências Aplicadas", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 66, 0, "Cientifica", "Ciências Aplicadas", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 402, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 403, 0, "Tecnológica", "Tecnologias Específicas", 260, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(306, 404, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
        ' Combined year 16, id 307: 1374 + 333 + 1225 = 2932 hours, the largest curriculum built
        ' by this method.
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Manicura-Pedicura/Massagista de Estética", 29, 307, 16, 815302, 1, 0) Then
            Dim pesosFormativa As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(307, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 65, 0, "Cientifica", "Ciências Aplicadas", 210, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 31, 0, "Cientifica", "Ciências Aplicadas", 123, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 402, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 403, 0, "Tecnológica", "Tecnologias Específicas", 260, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(307, 404, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
        ' Combined year 17, id 308: 327 + 66 + 1225 = 1618 hours.
        If CriaCurriculosCEF("Cuidados e Estética do Rosto e Corpo", "Manicura-Pedicura/Massagista de Estética", 29, 308, 17, 815302, 1, 0) Then
            Dim pesosFormativa As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(308, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 65, 0, "Cientifica", "Ciências Aplicadas", 45, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 31, 0, "Cientifica", "Ciências Aplicadas", 21, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 401, 0, "Tecnológica", "Tecnologias Específicas", 285, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 402, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
            CriaMatrizEDistribuicaoCurricular(308, 403, 0, "Tecnológica", "Tecnologias Específicas", 260, pesosFormativa)
            ' The method returns after this line. The twelve blocks are independent If statements,
            ' so a False from one CriaCurriculosCEF does not stop the blocks after it from
            ' running.
            CriaMatrizEDistribuicaoCurricular(308, 404, 0, "Tecnológica", "Tecnologias Específicas", 340, pesosFormativa)
        End If
    End Sub

    ''' <summary>
    ''' Removes enrolments of the 2012 school year in classes of years 14, 15 and 16 that have no
    ''' M_LinhaMatricula row at all. The LEFT JOIN with PK_LinhaMatricula IS NULL keeps any
    ''' enrolment that has even one line, and enrolments of other years or other FK_Ano values are
    ''' never touched. If run again, it would also remove any line-less 2012 enrolment of those
    ''' years made since.
    ''' </summary>
    Private Sub Actualiza_2012_09_24_15_30_00()
        ' Apagar Matriculas de turmas de Ano de Candidato em que o aluno não foi colocado
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "DELETE FROM M_Matricula WHERE PK_Matricula IN (SELECT DISTINCT PK_Matricula FROM M_Turma JOIN M_Matricula ON PK_Turma = FK_Turma LEFT JOIN M_LinhaMatricula ON PK_Matricula = FK_Matricula WHERE PK_LinhaMatricula IS NULL AND AnoLectivo = 2012 AND FK_Ano IN (14, 15, 16))", 0)

        ' Adds a BIT column, PorTempo, to C_ConfiguracaoSumarioTurma. This step has no tie to the
        ' DELETE above apart from sharing the method, which runs the DELETE first. The UPDATE
        ' below needs this column to exist.
        CriaCampo("PorTempo", "C_ConfiguracaoSumarioTurma", "BIT")
        ' Existing configuration rows get NULL in the new column, and this sets them to 1. Only
        ' NULLs change, so a row already holding 0 keeps it and repeating the step does not
        ' overwrite a stored value.
        SQL.X(ConnString.SubsonicProviderHelpers.Basico, "UPDATE C_ConfiguracaoSumarioTurma SET PorTempo = 1 WHERE PorTempo IS NULL", SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' Runs two steps in order: CriaCampo adds the nullable column, then rows already present get 0
    ''' in it. Both steps use ConnString.SubsonicProviderHelpers.Basico, the same connection as
    ''' every other step in this file.
    ''' </summary>
    Private Sub Actualiza_2012_09_25_14_00_00()
        'Novo campo na tabela M_MatriculaComportamentoAluno
        CriaCampo("Fk_RegistoDirectorTurma", "M_MatriculaComportamentoAluno", "INT NULL")
        ' Guards the update, which would fail on an unknown column name if the column is not there
        ' after CriaCampo.
        If VerificaExisteCampoTabela("M_MatriculaComportamentoAluno", "Fk_RegistoDirectorTurma") Then
            ' The column is added as INT NULL, so rows that existed before hold NULL. Only those
            ' rows are set to 0, and a link already stored is kept. Rows inserted later without a
            ' value stay NULL, because this step only covers rows present when it runs.
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "UPDATE M_MatriculaComportamentoAluno SET Fk_RegistoDirectorTurma = 0 WHERE Fk_RegistoDirectorTurma IS NULL", 0)
        End If
    End Sub

End Class
End Namespace
