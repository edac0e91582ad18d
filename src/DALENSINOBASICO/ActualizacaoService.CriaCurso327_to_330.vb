' Registers four courses, each by a code and a title, and attaches a fixed list of rows to each
' through CriaCurso8904 and CriaMatriz8904. Each method follows the same path: it creates the
' course, keeps the returned id in a local variable, stops at once if that id is -1, and otherwise
' makes one CriaMatriz8904 call per row with that id as the first argument. The methods share no
' state of their own; the id exists only inside each method, so every row call depends on the
' course call made just before it. Rows 1 to 13 are identical in all four courses, so a change to
' any of them must be repeated in every method.
Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Cursos"

    ''' <summary>
    ''' Builds course "327" with 38 rows: the shared block of 13, then three rows under "17", four
    ''' under "19", two under "20", and sixteen under "18".
    ''' </summary>
    Private Sub CriaCurso327_Geral_CN()
        Dim novoId As Integer = CriaCurso8904("327", "Carácter Geral - Científico-Natural")
        ' The -1 check must stay ahead of every row call; without it each CriaMatriz8904 call
        ' below would receive -1 as its first argument.
        If novoId = -1 Then Exit Sub
        ' The second argument is the row position, counted up from 1. The fourth is passed as
        ' text, so CStr(16) gives "16". The last argument is a new List(Of Integer) built from an
        ' array literal on each call, so {14, 15, 16}.ToList gives a three-item list that is not
        ' shared with other rows.
        CriaMatriz8904(novoId, 1, 168, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 2, 434, CStr(16), 0, {14, 15}.ToList)
        ' Rows 3 to 6 and rows 7 to 10 pass the same third values, 13, 14, 15 and 16, and differ
        ' only in the fifth argument: 25 for the first run and 26 for the second. Every other row
        ' in this file passes 0 there.
        CriaMatriz8904(novoId, 3, 13, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 4, 14, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 5, 15, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 6, 16, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 7, 13, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 8, 14, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 9, 15, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 10, 16, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 11, 20, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 12, 23, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 13, 12, CStr(16), 0, {14, 15, 16}.ToList)
        ' Course-specific rows start here. The values 5 and 421 sit under "17" in this course but
        ' under "19" in CriaCurso330_Geral.
        CriaMatriz8904(novoId, 14, 5, CStr(17), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 15, 421, CStr(17), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 16, 419, CStr(17), 0, {14, 15}.ToList)
        ' Rows 17 to 22 pass only {16} as the last argument, while the rows before them pass lists
        ' that include 14.
        CriaMatriz8904(novoId, 17, 190, CStr(19), 0, {16}.ToList)
        CriaMatriz8904(novoId, 18, 191, CStr(19), 0, {16}.ToList)
        CriaMatriz8904(novoId, 19, 187, CStr(19), 0, {16}.ToList)
        CriaMatriz8904(novoId, 20, 188, CStr(19), 0, {16}.ToList)
        CriaMatriz8904(novoId, 21, 70, CStr(20), 0, {16}.ToList)
        CriaMatriz8904(novoId, 22, 425, CStr(20), 0, {16}.ToList)
        ' The third values from 464 through 441, with the same lists, appear again in
        ' CriaCurso330_Geral at positions 24 to 39. They sit one position higher there because
        ' that course has one more row ahead of them.
        CriaMatriz8904(novoId, 23, 464, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 24, 145, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 25, 465, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 26, 466, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 27, 467, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 28, 468, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 29, 469, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 30, 470, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 31, 471, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 32, 472, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 33, 473, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 34, 474, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 35, 475, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 36, 476, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 37, 477, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 38, 441, CStr(18), 0, {14}.ToList)
    End Sub

    ''' <summary>
    ''' Builds course "328": the shared block of 13, then two rows under "17" and further rows under
    ''' "18".
    ''' </summary>
    Private Sub CriaCurso328_Design()
        Dim novoId As Integer = CriaCurso8904("328", "Design")
        If novoId = -1 Then Exit Sub
        CriaMatriz8904(novoId, 1, 168, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 2, 434, CStr(16), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 3, 13, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 4, 14, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 5, 15, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 6, 16, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 7, 13, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 8, 14, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 9, 15, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 10, 16, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 11, 20, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 12, 23, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 13, 12, CStr(16), 0, {14, 15, 16}.ToList)
        ' Rows 14 and 15 here (424 and 432 under "17") and row 16 (441 under "18" with {14}) are
        ' repeated exactly in CriaCurso329_ArtesOficios. The two courses differ only from row 17
        ' onward.
        CriaMatriz8904(novoId, 14, 424, CStr(17), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 15, 432, CStr(17), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 16, 441, CStr(18), 0, {14}.ToList)
        CriaMatriz8904(novoId, 17, 460, CStr(18), 0, {15, 16}.ToList)
        CriaMatriz8904(novoId, 18, 457, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 20, 444, CStr(18), 0, {14, 15, 16}.ToList)
    End Sub

    ''' <summary>
    ''' Builds course "329" with 19 rows: the shared block of 13, the same three rows as course
    ''' "328", then three rows of its own under "18".
    ''' </summary>
    Private Sub CriaCurso329_ArtesOficios()
        Dim novoId As Integer = CriaCurso8904("329", "Artes e Ofícios")
        If novoId = -1 Then Exit Sub
        CriaMatriz8904(novoId, 1, 168, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 2, 434, CStr(16), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 3, 13, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 4, 14, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 5, 15, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 6, 16, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 7, 13, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 8, 14, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 9, 15, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 10, 16, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 11, 20, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 12, 23, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 13, 12, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 14, 424, CStr(17), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 15, 432, CStr(17), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 16, 441, CStr(18), 0, {14}.ToList)
        ' As in CriaCurso328_Design, row 17 passes {15, 16}, but the third value is 458 here and
        ' 460 there.
        CriaMatriz8904(novoId, 17, 458, CStr(18), 0, {15, 16}.ToList)
        CriaMatriz8904(novoId, 18, 145, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 19, 478, CStr(18), 0, {14, 15, 16}.ToList)
    End Sub

    ''' <summary>
    ''' Builds course "330" with 39 rows, the most in this file. It has five rows under "19" and
    ''' five under "20" before the "18" block.
    ''' </summary>
    Private Sub CriaCurso330_Geral()
        Dim novoId As Integer = CriaCurso8904("330", "Carácter Geral - Artes")
        If novoId = -1 Then Exit Sub

        CriaMatriz8904(novoId, 1, 168, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 2, 434, CStr(16), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 3, 13, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 4, 14, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 5, 15, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 6, 16, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(novoId, 7, 13, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 8, 14, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 9, 15, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 10, 16, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(novoId, 11, 20, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 12, 23, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 13, 12, CStr(16), 0, {14, 15, 16}.ToList)
        ' Rows 14 to 18 pass "19" with lists that include 14. Rows 19 to 23 pass "20" with only
        ' {16}, like the "19" and "20" rows of course "327" but with different third values.
        CriaMatriz8904(novoId, 14, 5, CStr(19), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 15, 421, CStr(19), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 16, 424, CStr(19), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 17, 432, CStr(19), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 18, 440, CStr(19), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 19, 190, CStr(20), 0, {16}.ToList)
        CriaMatriz8904(novoId, 20, 460, CStr(20), 0, {16}.ToList)
        CriaMatriz8904(novoId, 21, 191, CStr(20), 0, {16}.ToList)
        CriaMatriz8904(novoId, 22, 70, CStr(20), 0, {16}.ToList)
        CriaMatriz8904(novoId, 23, 207, CStr(20), 0, {16}.ToList)
        CriaMatriz8904(novoId, 24, 464, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 25, 145, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 26, 465, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 27, 466, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 28, 467, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 29, 468, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 30, 469, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 31, 470, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 32, 471, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 33, 472, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 34, 473, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 35, 474, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(novoId, 36, 475, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 37, 476, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(novoId, 38, 477, CStr(18), 0, {14, 15}.ToList)
        ' The list ends with 441 and {14}, as in course "327". The same value and list also appear
        ' at row 16 of courses "328" and "329".
        CriaMatriz8904(novoId, 39, 441, CStr(18), 0, {14}.ToList)

    End Sub

#End Region

End Class
End Namespace
