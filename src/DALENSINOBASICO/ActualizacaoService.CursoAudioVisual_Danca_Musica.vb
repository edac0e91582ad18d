' Seeds three artistic secondary courses, one per private method, inside a partial
' ActualizacaoService class. Each method first calls CriaCursoArtistico with a code and a name,
' and keeps the returned id. That id must exist before any CriaMatrizArtistico call, because every
' later call in the method passes it first. Each CriaMatrizArtistico call then passes a row
' ordinal, a numeric id, a group code string, an optional number or Nothing, and two lists of
' numbers. In every call the two lists have the same count.
Imports LorroTix.DALENSINOBASICO
Imports LorroTix.Interfaces
Imports InovarMais.Avaliacoes
Imports InovarMais.DAL.Entities
Imports InovarMais.Core
Imports InovarMais.DAL

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService


#Region "Cursos Artísticos"
    ''' <summary>
    ''' Registers course "343" and then its rows. idCursoCienciasSCT is only a local holding the id
    ''' returned by CriaCursoArtistico.
    ''' </summary>
    Private Sub CursoComunicacaoAudioVisual()
        Dim idCursoCienciasSCT = CriaCursoArtistico("343", "Curso de Comunicação Audio-Visual")

        ' Row 1 uses group "21" with no fifth argument. Its second list ends in 5 rather than 4,
        ' unlike the repeated rows below.
        CriaMatrizArtistico(idCursoCienciasSCT, 1, 168, "21", Nothing, {14, 15, 16}.ToList, {4, 4, 5}.ToList)
        ' Rows 2 to 13 form three blocks of four. Each block cycles the third argument through 13,
        ' 14, 15 and 16. Within a block the fifth argument stays fixed: 25 here, then 26, then 43.
        ' Only group "22" rows pass a non-Nothing fifth argument. For example, row 6 pairs id 13
        ' with 26.
        CriaMatrizArtistico(idCursoCienciasSCT, 2, 13, "22", 25, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 3, 14, "22", 25, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 4, 15, "22", 25, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 5, 16, "22", 25, {14, 15}.ToList, {4, 4}.ToList)

        CriaMatrizArtistico(idCursoCienciasSCT, 6, 13, "22", 26, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 7, 14, "22", 26, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 8, 15, "22", 26, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 9, 16, "22", 26, {14, 15}.ToList, {4, 4}.ToList)

        CriaMatrizArtistico(idCursoCienciasSCT, 10, 13, "22", 43, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 11, 14, "22", 43, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 12, 15, "22", 43, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 13, 16, "22", 43, {14, 15}.ToList, {4, 4}.ToList)

        ' Rows 14 to 16 return to Nothing for the fifth argument. Rows 1 to 14 are repeated
        ' unchanged in all three courses.
        CriaMatrizArtistico(idCursoCienciasSCT, 14, 185, "21", Nothing, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 15, 20, "21", Nothing, {14, 15, 16}.ToList, {4, 4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 16, 216, "23", Nothing, {14, 15, 16}.ToList, {4, 4, 4}.ToList)

        ' Row 17 lists only 15 and 16, with 6 for each.
        CriaMatrizArtistico(idCursoCienciasSCT, 17, 499, "23", Nothing, {15, 16}.ToList, {6, 6}.ToList)

        CriaMatrizArtistico(idCursoCienciasSCT, 18, 260, "24", Nothing, {15, 16}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 19, 5, "24", Nothing, {15, 16}.ToList, {4, 4}.ToList)
        'Disciplinas
        CriaMatrizArtistico(idCursoCienciasSCT, 29, 214, "25", Nothing, {14, 15, 16}.ToList, {6, 6, 6}.ToList)
        ' Row ordinals jump from 19 to 29, so they are not contiguous. This row's second list is
        ' 8, 8, 16, so its last value differs from the first two.
        CriaMatrizArtistico(idCursoCienciasSCT, 30, 496, "25", Nothing, {14, 15, 16}.ToList, {8, 8, 16}.ToList)

        CriaMatrizArtistico(idCursoCienciasSCT, 31, 497, "26", Nothing, {15, 16}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoCienciasSCT, 32, 498, "26", Nothing, {15, 16}.ToList, {4, 4}.ToList)

        ' Group "27" with id 12 and values 2, 2, 2 closes the subject rows in all three courses.
        CriaMatrizArtistico(idCursoCienciasSCT, 42, 12, "27", Nothing, {14, 15, 16}.ToList, {2, 2, 2}.ToList)
        ' Group "28" with id 502 is the last row in each course. It is also the only row whose
        ' lists hold a single entry, 16 paired with 176.
        CriaMatrizArtistico(idCursoCienciasSCT, 43, 502, "28", Nothing, {16}.ToList, {176}.ToList)
    End Sub

    ''' <summary>
    ''' Registers course "344". It repeats rows 1 to 14 of the course above, then departs from it
    ''' with no row for id 20.
    ''' </summary>
    Private Sub CursoSecundarioDanca()

        Dim idCursoSCT_DANCA = CriaCursoArtistico("344", "Curso Secundário de Dança")

        CriaMatrizArtistico(idCursoSCT_DANCA, 1, 168, "21", Nothing, {14, 15, 16}.ToList, {4, 4, 5}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 2, 13, "22", 25, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 3, 14, "22", 25, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 4, 15, "22", 25, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 5, 16, "22", 25, {14, 15}.ToList, {4, 4}.ToList)

        CriaMatrizArtistico(idCursoSCT_DANCA, 6, 13, "22", 26, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 7, 14, "22", 26, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 8, 15, "22", 26, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 9, 16, "22", 26, {14, 15}.ToList, {4, 4}.ToList)

        CriaMatrizArtistico(idCursoSCT_DANCA, 10, 13, "22", 43, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 11, 14, "22", 43, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 12, 15, "22", 43, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 13, 16, "22", 43, {14, 15}.ToList, {4, 4}.ToList)

        CriaMatrizArtistico(idCursoSCT_DANCA, 14, 185, "21", Nothing, {14, 15}.ToList, {4, 4}.ToList)
        'Disciplinas Geral Dança
        CriaMatrizArtistico(idCursoSCT_DANCA, 15, 216, "23", Nothing, {14, 15, 16}.ToList, {3, 3, 3}.ToList)
        ' Id 53 under group "23" with values 2, 2, 2 appears only in this course.
        CriaMatrizArtistico(idCursoSCT_DANCA, 16, 53, "23", Nothing, {14, 15, 16}.ToList, {2, 2, 2}.ToList)
        'Disciplinas Específicas Dança
        CriaMatrizArtistico(idCursoSCT_DANCA, 26, 57, "26", Nothing, {14, 15, 16}.ToList, {10, 10, 10}.ToList)
        ' Ids 57 and 503 carry 10 for each of 14, 15 and 16.
        CriaMatrizArtistico(idCursoSCT_DANCA, 27, 503, "26", Nothing, {14, 15, 16}.ToList, {10, 10, 10}.ToList)
        ' Id 408 sits in group "26" here, while the music course places the same id in group "24".
        CriaMatrizArtistico(idCursoSCT_DANCA, 28, 408, "26", Nothing, {15, 16}.ToList, {2, 2}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 29, 409, "26", Nothing, {15, 16}.ToList, {2, 2}.ToList)

        ' Ordinals jump from 29 to 39 before the closing rows.
        CriaMatrizArtistico(idCursoSCT_DANCA, 39, 12, "27", Nothing, {14, 15, 16}.ToList, {2, 2, 2}.ToList)
        CriaMatrizArtistico(idCursoSCT_DANCA, 40, 502, "28", Nothing, {16}.ToList, {176}.ToList)

    End Sub

    ''' <summary>
    ''' Registers course "345". Its rows 1 to 15 match the first course, including the id 20 row.
    ''' </summary>
    Private Sub CursoSecundarioMusica()
        Dim idCursoMUSICA = CriaCursoArtistico("345", "Curso Secundário de Música")

        'Formaçao Geral

        CriaMatrizArtistico(idCursoMUSICA, 1, 168, "21", Nothing, {14, 15, 16}.ToList, {4, 4, 5}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 2, 13, "22", 25, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 3, 14, "22", 25, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 4, 15, "22", 25, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 5, 16, "22", 25, {14, 15}.ToList, {4, 4}.ToList)

        CriaMatrizArtistico(idCursoMUSICA, 6, 13, "22", 26, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 7, 14, "22", 26, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 8, 15, "22", 26, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 9, 16, "22", 26, {14, 15}.ToList, {4, 4}.ToList)

        CriaMatrizArtistico(idCursoMUSICA, 10, 13, "22", 43, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 11, 14, "22", 43, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 12, 15, "22", 43, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 13, 16, "22", 43, {14, 15}.ToList, {4, 4}.ToList)

        CriaMatrizArtistico(idCursoMUSICA, 14, 185, "21", Nothing, {14, 15}.ToList, {4, 4}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 15, 20, "21", Nothing, {14, 15, 16}.ToList, {4, 4, 4}.ToList)
        'Disciplinas Geral Musica
        CriaMatrizArtistico(idCursoMUSICA, 16, 216, "23", Nothing, {14, 15, 16}.ToList, {3, 3, 3}.ToList)
        ' Ids 47 and 312 join 216 in group "23".
        CriaMatrizArtistico(idCursoMUSICA, 17, 47, "23", Nothing, {14, 15, 16}.ToList, {2, 2, 2}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 18, 312, "23", Nothing, {14, 15, 16}.ToList, {3, 3, 3}.ToList)
        'Disciplinas Teoria Geral Musica
        CriaMatrizArtistico(idCursoMUSICA, 28, 56, "24", Nothing, {14, 15, 16}.ToList, {2, 2, 2}.ToList)
        ' Ordinals jump from 18 to 28 for group "24".
        CriaMatrizArtistico(idCursoMUSICA, 29, 317, "24", Nothing, {14, 15, 16}.ToList, {2, 2, 2}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 30, 408, "24", Nothing, {14, 15, 16}.ToList, {2, 2, 2}.ToList)

        ' Row 31 stays in group "24", but its values are 3 rather than 2.
        CriaMatrizArtistico(idCursoMUSICA, 31, 49, "24", Nothing, {14, 15, 16}.ToList, {3, 3, 3}.ToList)
        'Disciplinas Específicas Musica
        CriaMatrizArtistico(idCursoMUSICA, 32, 410, "26", Nothing, {15, 16}.ToList, {1, 1}.ToList)
        ' These group "26" rows list only 15 and 16, with 1 each.
        CriaMatrizArtistico(idCursoMUSICA, 33, 309, "26", Nothing, {15, 16}.ToList, {1, 1}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 34, 319, "26", Nothing, {15, 16}.ToList, {1, 1}.ToList)

        ' Ordinals jump from 34 to 44 for the same closing pair used in the other two courses.
        CriaMatrizArtistico(idCursoMUSICA, 44, 12, "27", Nothing, {14, 15, 16}.ToList, {2, 2, 2}.ToList)
        CriaMatrizArtistico(idCursoMUSICA, 45, 502, "28", Nothing, {16}.ToList, {176}.ToList)
    End Sub

#End Region

End Class
End Namespace
