' Three routines each register one course with CriaCursoArtistico, which takes a three-digit code
' string and a title. Each then attaches a fixed series of rows with CriaMatrizArtistico, passing
' the integer that CriaCursoArtistico returned as the first argument of every row. That call must
' come first in each routine, because every later row depends on its result. All three routines
' pass the same row data in the same order and differ only in the code ("340", "341", "342") and
' the title. The rows are written as literals in each routine, so editing one course's rows leaves
' the other two unchanged.
Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService
 
    ''' <summary>
    ''' Registers course "340" and its rows. The second argument of the rows rises from 1 to 43 but
    ''' skips 20 to 28 and 33 to 41, so a new row placed in one of those gaps keeps the ascending
    ''' order.
    ''' </summary>
    Private Sub CursoDesignComunicacao()
        ' The returned integer is stored once and reused as the first argument of each
        ' CriaMatrizArtistico call below.
        Dim codigoCurso As Integer = CriaCursoArtistico("340", "Curso de Design de Comunicação")

        ' In every call in this file the two lists have the same length, from one to three
        ' elements. Keeping them the same length when editing matches the shape every other row
        ' follows.
        CriaMatrizArtistico(codigoCurso, 1, 168, 21, 0, {14, 15, 16}.ToList(), {4, 4, 5}.ToList())

        ' Rows 2 to 13 form three blocks of four. In each block the third argument runs 13, 14,
        ' 15, 16 and the fourth stays at 22. The blocks differ only in the fifth argument: 25
        ' here, then 26, then 43. These twelve rows are the only ones whose fifth argument is not
        ' 0.
        CriaMatrizArtistico(codigoCurso, 2, 13, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 3, 14, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 4, 15, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 5, 16, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 6, 13, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 7, 14, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 8, 15, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 9, 16, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 10, 13, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 11, 14, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 12, 15, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 13, 16, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())

        ' From here on the fifth argument is 0. The fourth argument never decreases, going through
        ' 21, 23, 24, 25, 26, 27 and 28 as the second argument grows.
        CriaMatrizArtistico(codigoCurso, 14, 185, 21, 0, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 15, 20, 21, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 16, 216, 23, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 17, 189, 23, 0, {15, 16}.ToList(), {6, 6}.ToList())

        CriaMatrizArtistico(codigoCurso, 18, 495, 24, 0, {15, 16}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 19, 5, 24, 0, {15, 16}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 29, 214, 25, 0, {14, 15, 16}.ToList(), {6, 6, 6}.ToList())
        CriaMatrizArtistico(codigoCurso, 30, 496, 25, 0, {14, 15, 16}.ToList(), {8, 8, 16}.ToList())
        CriaMatrizArtistico(codigoCurso, 31, 497, 26, 0, {15, 16}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 32, 498, 26, 0, {15, 16}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 42, 12, 27, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())

        ' The last row uses one-element lists, {16} and {176}, and is the only row with a single
        ' pair.
        CriaMatrizArtistico(codigoCurso, 43, 502, 28, 0, {16}.ToList(), {176}.ToList())

    End Sub

    ''' <summary>
    ''' Repeats the rows of CursoDesignComunicacao value for value for course "341". A change meant
    ''' for all three courses has to be made in this routine, the one above and the one below.
    ''' </summary>
    Private Sub CursoDesignProduto()
        ' The code and title passed here are the only arguments that differ from the routine
        ' above.
        Dim codigoCurso As Integer = CriaCursoArtistico("341", "Curso de Design de Produto")

        CriaMatrizArtistico(codigoCurso, 1, 168, 21, 0, {14, 15, 16}.ToList(), {4, 4, 5}.ToList())

        CriaMatrizArtistico(codigoCurso, 2, 13, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 3, 14, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 4, 15, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 5, 16, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 6, 13, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 7, 14, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 8, 15, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 9, 16, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 10, 13, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 11, 14, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 12, 15, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 13, 16, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 14, 185, 21, 0, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 15, 20, 21, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 16, 216, 23, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 17, 189, 23, 0, {15, 16}.ToList(), {6, 6}.ToList())

        CriaMatrizArtistico(codigoCurso, 18, 495, 24, 0, {15, 16}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 19, 5, 24, 0, {15, 16}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 29, 214, 25, 0, {14, 15, 16}.ToList(), {6, 6, 6}.ToList())
        CriaMatrizArtistico(codigoCurso, 30, 496, 25, 0, {14, 15, 16}.ToList(), {8, 8, 16}.ToList())
        CriaMatrizArtistico(codigoCurso, 31, 497, 26, 0, {15, 16}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 32, 498, 26, 0, {15, 16}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 42, 12, 27, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())

        CriaMatrizArtistico(codigoCurso, 43, 502, 28, 0, {16}.ToList(), {176}.ToList())

    End Sub

    ''' <summary>
    ''' Third copy of the same row series, this time for course "342".
    ''' </summary>
    Private Sub CursoProducaoArtistica()

        ' As in the other two routines, the course code is passed as a string rather than a
        ' number.
        Dim codigoCurso As Integer = CriaCursoArtistico("342", "Curso de Produção Artistica")

        CriaMatrizArtistico(codigoCurso, 1, 168, 21, 0, {14, 15, 16}.ToList(), {4, 4, 5}.ToList())

        CriaMatrizArtistico(codigoCurso, 2, 13, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 3, 14, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 4, 15, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 5, 16, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 6, 13, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 7, 14, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 8, 15, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 9, 16, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 10, 13, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 11, 14, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 12, 15, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 13, 16, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 14, 185, 21, 0, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 15, 20, 21, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 16, 216, 23, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 17, 189, 23, 0, {15, 16}.ToList(), {6, 6}.ToList())

        CriaMatrizArtistico(codigoCurso, 18, 495, 24, 0, {15, 16}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 19, 5, 24, 0, {15, 16}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 29, 214, 25, 0, {14, 15, 16}.ToList(), {6, 6, 6}.ToList())
        CriaMatrizArtistico(codigoCurso, 30, 496, 25, 0, {14, 15, 16}.ToList(), {8, 8, 16}.ToList())
        CriaMatrizArtistico(codigoCurso, 31, 497, 26, 0, {15, 16}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(codigoCurso, 32, 498, 26, 0, {15, 16}.ToList(), {4, 4}.ToList())

        CriaMatrizArtistico(codigoCurso, 42, 12, 27, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())

        ' Ends with the same single-pair row as the other two routines. Each of the three makes 25
        ' CriaMatrizArtistico calls.
        CriaMatrizArtistico(codigoCurso, 43, 502, 28, 0, {16}.ToList(), {176}.ToList())

    End Sub
 

End Class
End Namespace
