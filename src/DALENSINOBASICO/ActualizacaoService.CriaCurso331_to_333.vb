' Three private routines each register one course through CriaCurso8904, giving it a code and a
' name, and then attach a list of rows to it through CriaMatriz8904. CriaCurso8904 must run first,
' because each row call takes the integer it returns as its first argument. When that integer is
' -1, the routine adds no rows. Every row call passes the course id, a running number, an integer
' id and a number turned into a string by CStr. It also passes a further integer, which is often
' 0, and a List(Of Integer) built from an array literal whose values come only from 14, 15 and 16.
Imports i9
Imports LorroTix.DALENSINOBASICO

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Cursos por tipologia"

    ''' <summary>
    ''' Builds course "331" and its rows. It keeps no state of its own, so its result depends only
    ''' on what CriaCurso8904 and CriaMatriz8904 do.
    ''' </summary>
    Private Sub CriaCurso331_Administracao()
        Dim idCurso As Integer = CriaCurso8904("331", "Administração")
        ' Without this guard, every following call would receive -1 as its course id.
        If idCurso = -1 Then Exit Sub
        ' Here CStr(16) passes the string "16", and {14, 15, 16}.ToList passes a new three-element
        ' List(Of Integer). Each row gets its own list.
        CriaMatriz8904(idCurso, 1, 168, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 2, 434, CStr(16), 0, {14, 15}.ToList)
        ' Rows 3 to 10 pair third arguments 13 to 16 first with fifth argument 25 and then with
        ' 26. All eight use the list {14, 15}.
        CriaMatriz8904(idCurso, 3, 13, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 4, 14, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 5, 15, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 6, 16, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 7, 13, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 8, 14, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 9, 15, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 10, 16, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 11, 20, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 12, 23, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 13, 12, CStr(16), 0, {14, 15, 16}.ToList)
        ' From here the fourth argument becomes "17" and the lists widen to {14, 15, 16}. The 13
        ' to 16 sequence now repeats three times, with fifth arguments 25, 26 and 43.
        CriaMatriz8904(idCurso, 14, 13, CStr(17), 25, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 15, 14, CStr(17), 25, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 16, 15, CStr(17), 25, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 17, 16, CStr(17), 25, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 18, 13, CStr(17), 26, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 19, 14, CStr(17), 26, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 20, 15, CStr(17), 26, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 21, 16, CStr(17), 26, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 22, 13, CStr(17), 43, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 23, 14, CStr(17), 43, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 24, 15, CStr(17), 43, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 25, 16, CStr(17), 43, {14, 15, 16}.ToList)
        ' The closing rows go back to fifth argument 0 and use narrower lists. For example, 435
        ' gets only {16} and 441 gets only {14}. The last rows move to fourth argument "18".
        CriaMatriz8904(idCurso, 26, 433, CStr(17), 0, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 27, 435, CStr(17), 0, {16}.ToList)
        CriaMatriz8904(idCurso, 26, 441, CStr(18), 0, {14}.ToList)
        CriaMatriz8904(idCurso, 27, 449, CStr(18), 0, {15, 16}.ToList)
        CriaMatriz8904(idCurso, 28, 457, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 29, 461, CStr(18), 0, {14, 15, 16}.ToList)
    End Sub

    ''' <summary>
    ''' Builds course "332". Its first thirteen rows pass the same arguments as the first thirteen
    ''' rows of course 331.
    ''' </summary>
    Private Sub CriaCurso332_ServicosComerciais()
        Dim idCurso As Integer = CriaCurso8904("332", "Serviços Comerciais")
        If idCurso = -1 Then Exit Sub
        CriaMatriz8904(idCurso, 1, 168, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 2, 434, CStr(16), 0, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 3, 13, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 4, 14, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 5, 15, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 6, 16, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 7, 13, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 8, 14, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 9, 15, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 10, 16, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 11, 20, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 12, 23, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 13, 12, CStr(16), 0, {14, 15, 16}.ToList)
        ' Unlike 331, this row adds third argument 5 under "17", ahead of 433 and 435.
        CriaMatriz8904(idCurso, 14, 5, CStr(17), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 15, 433, CStr(17), 0, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 16, 435, CStr(17), 0, {16}.ToList)
        ' The three 13 to 16 blocks, with fifth arguments 25, 26 and 43, appear here under fourth
        ' argument "18" instead of "17".
        CriaMatriz8904(idCurso, 17, 13, CStr(18), 25, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 18, 14, CStr(18), 25, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 19, 15, CStr(18), 25, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 20, 16, CStr(18), 25, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 21, 13, CStr(18), 26, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 22, 14, CStr(18), 26, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 23, 15, CStr(18), 26, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 24, 16, CStr(18), 26, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 25, 13, CStr(18), 43, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 26, 14, CStr(18), 43, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 27, 15, CStr(18), 43, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 28, 16, CStr(18), 43, {14, 15, 16}.ToList)
        ' Row 29 is limited to the list {16}. The two final rows, 457 and 461, match the last two
        ' rows of course 331.
        CriaMatriz8904(idCurso, 29, 70, CStr(18), 0, {16}.ToList)
        CriaMatriz8904(idCurso, 30, 457, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 31, 461, CStr(18), 0, {14, 15, 16}.ToList)
    End Sub

    ''' <summary>
    ''' Builds course "333". Its first fifteen rows pass the same arguments as the first fifteen
    ''' rows of course 332, ending with 433 under "17".
    ''' </summary>
    Private Sub CriaCurso333_Economico_Social()
        Dim idCurso As Integer = CriaCurso8904("333", "Carácter Geral - Económico-Social")
        If idCurso = -1 Then Exit Sub
        CriaMatriz8904(idCurso, 1, 168, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 2, 434, CStr(16), 0, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 3, 13, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 4, 14, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 5, 15, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 6, 16, CStr(16), 25, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 7, 13, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 8, 14, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 9, 15, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 10, 16, CStr(16), 26, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 11, 20, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 12, 23, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 13, 12, CStr(16), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 14, 5, CStr(17), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 15, 433, CStr(17), 0, {14, 15}.ToList)
        ' These rows introduce fourth argument "19", which the other two courses do not use.
        CriaMatriz8904(idCurso, 19, 29, CStr(19), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 20, 30, CStr(19), 0, {14, 15}.ToList)
        ' Fourth argument "20" is paired only with the list {16}, first for third arguments 435,
        ' 207 and 436.
        CriaMatriz8904(idCurso, 21, 435, CStr(20), 0, {16}.ToList)
        CriaMatriz8904(idCurso, 22, 207, CStr(20), 0, {16}.ToList)
        CriaMatriz8904(idCurso, 23, 436, CStr(20), 0, {16}.ToList)
        ' The 13 to 16 pattern appears here only twice, with fifth arguments 25 and 26, under "20"
        ' and {16}. There is no 43 block.
        CriaMatriz8904(idCurso, 24, 13, CStr(20), 25, {16}.ToList)
        CriaMatriz8904(idCurso, 25, 14, CStr(20), 25, {16}.ToList)
        CriaMatriz8904(idCurso, 26, 15, CStr(20), 25, {16}.ToList)
        CriaMatriz8904(idCurso, 27, 16, CStr(20), 25, {16}.ToList)
        CriaMatriz8904(idCurso, 28, 13, CStr(20), 26, {16}.ToList)
        CriaMatriz8904(idCurso, 29, 14, CStr(20), 26, {16}.ToList)
        CriaMatriz8904(idCurso, 30, 15, CStr(20), 26, {16}.ToList)
        CriaMatriz8904(idCurso, 31, 16, CStr(20), 26, {16}.ToList)
        ' Rows 32 to 47 all use fourth argument "18" and fifth argument 0. Their third arguments
        ' run 464 to 477, with 145 placed after 464.
        CriaMatriz8904(idCurso, 32, 464, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 33, 145, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 34, 465, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 35, 466, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 36, 467, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 37, 468, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 38, 469, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 39, 470, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 40, 471, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 41, 472, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 42, 473, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 43, 474, CStr(18), 0, {14, 15, 16}.ToList)
        CriaMatriz8904(idCurso, 44, 475, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 45, 476, CStr(18), 0, {14, 15}.ToList)
        CriaMatriz8904(idCurso, 46, 477, CStr(18), 0, {14, 15}.ToList)
        ' The final row passes the same third, fourth, fifth and list arguments (441, "18", 0,
        ' {14}) as one of course 331's closing rows.
        CriaMatriz8904(idCurso, 47, 441, CStr(18), 0, {14}.ToList)
    End Sub

#End Region

End Class
End Namespace
