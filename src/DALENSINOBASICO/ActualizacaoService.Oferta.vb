' Seeds three courses into the data store, each as one course record followed by a numbered series
' of rows that belong to it. Each method first calls CriaCurso8904 with a code and a display name.
' It uses the returned id as the first argument of every following CriaMatriz8904 call. A return
' of -1 stops the method before any row is written. All three courses start with the same thirteen
' rows under "16". They then diverge into their own groups, each keyed by the fourth (string)
' argument.
Imports LorroTix.DALENSINOBASICO
Imports InovarMais.Avaliacoes
Imports ServiceStack.OrmLite
Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService


    ''' <summary>
    ''' Builds course "334": thirteen rows shared with the other two courses, a "17" group, and a
    ''' short "18" group.
    ''' </summary>
    Private Sub CriaCurso334_Comunicacao()
        ' The id returned here is the only link between the course and its rows, so it must be
        ' read before any CriaMatriz8904 call.
        Dim idCurso As Integer = CriaCurso8904("334", "Comunicação")
        ' -1 is the sentinel from CriaCurso8904. Exiting here means none of the calls below run,
        ' so no row is ever written with -1 as its course id.
        If idCurso = -1 Then Exit Sub

        'Formação
        CriaMatriz8904(idCurso, 1, 168, "16", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 2, 434, "16", 0, New List(Of Integer) From {14, 15})
        ' Rows 3 to 10 walk the third argument through 13, 14, 15 and 16 twice. The first pass
        ' pairs them with 25 in the fifth argument, the second with 26. For example, row 7 is 13
        ' with 26. Rows outside such blocks pass 0 there.
        CriaMatriz8904(idCurso, 3, 13, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 4, 14, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 5, 15, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 6, 16, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 7, 13, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 8, 14, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 9, 15, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 10, 16, "16", 26, New List(Of Integer) From {14, 15})
        ' Rows 11 to 13 return to a 0 fifth argument but widen the list to {14, 15, 16}. The
        ' earlier rows under "16" stop at {14, 15}, except row 1.
        CriaMatriz8904(idCurso, 11, 20, "16", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 12, 23, "16", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 13, 12, "16", 0, New List(Of Integer) From {14, 15, 16})
        ' From here the fourth argument becomes "17". The 13–16 block is repeated three times,
        ' with 25, 26 and then 43, each time with the full {14, 15, 16} list.
        CriaMatriz8904(idCurso, 14, 13, "17", 25, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 15, 14, "17", 25, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 16, 15, "17", 25, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 17, 16, "17", 25, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 18, 13, "17", 26, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 19, 14, "17", 26, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 20, 15, "17", 26, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 21, 16, "17", 26, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 22, 13, "17", 43, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 23, 14, "17", 43, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 24, 15, "17", 43, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 25, 16, "17", 43, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 26, 30, "17", 0, New List(Of Integer) From {14, 15})
        ' A list with a single value is allowed, as here with {16} only.
        CriaMatriz8904(idCurso, 27, 70, "17", 0, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 26, 441, "18", 0, New List(Of Integer) From {14})
        CriaMatriz8904(idCurso, 27, 422, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 28, 457, "18", 0, New List(Of Integer) From {14, 15, 16})
        ' The final row's list leaves out 14, so the lists are not always a prefix of {14, 15,
        ' 16}.
        CriaMatriz8904(idCurso, 29, 461, "18", 0, New List(Of Integer) From {15, 16})

    End Sub

    ''' <summary>
    ''' Builds course "348". Its rows 1 to 13 match course 334's call for call. After that it has no
    ''' 13–16 blocks, only single rows with 0 as the fifth argument.
    ''' </summary>
    Private Sub CriaCurso348_Animacao_Social()
        Dim idCurso As Integer = CriaCurso8904("348", "Animação Social")
        ' Same sentinel check as the other courses. No rows are written when the course call
        ' returns -1.
        If idCurso = -1 Then Exit Sub

        'Formação
        CriaMatriz8904(idCurso, 1, 168, "16", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 2, 434, "16", 0, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 3, 13, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 4, 14, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 5, 15, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 6, 16, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 7, 13, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 8, 14, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 9, 15, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 10, 16, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 11, 20, "16", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 12, 23, "16", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 13, 12, "16", 0, New List(Of Integer) From {14, 15, 16})
        ' Rows 14 to 16 form this course's "17" group. Row 15 alone is limited to {16}.
        CriaMatriz8904(idCurso, 14, 30, "17", 0, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 15, 435, "17", 0, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 16, 29, "17", 0, New List(Of Integer) From {14, 15, 16})
        ' The "18" group opens with third argument 441 and list {14}. The other two courses also
        ' use 441 with "18" and {14}.
        CriaMatriz8904(idCurso, 17, 441, "18", 0, New List(Of Integer) From {14})
        CriaMatriz8904(idCurso, 18, 449, "18", 0, New List(Of Integer) From {15, 16})
        CriaMatriz8904(idCurso, 19, 457, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 20, 461, "18", 0, New List(Of Integer) From {14, 15, 16})

    End Sub

    ''' <summary>
    ''' Builds course "335", the largest of the three. It has the shared first thirteen rows, then a
    ''' "19" group, a "20" group and a long "18" group, for 58 rows in total.
    ''' </summary>
    Private Sub CriaCurso335_Humanidades()
        Dim idCurso As Integer = CriaCurso8904("335", "Carácter Geral - Humanidades")
        ' Without this exit, every row below would be created against the sentinel value.
        If idCurso = -1 Then Exit Sub

        'Formação
        CriaMatriz8904(idCurso, 1, 168, "16", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 2, 434, "16", 0, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 3, 13, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 4, 14, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 5, 15, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 6, 16, "16", 25, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 7, 13, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 8, 14, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 9, 15, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 10, 16, "16", 26, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 11, 20, "16", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 12, 23, "16", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 13, 12, "16", 0, New List(Of Integer) From {14, 15, 16})
        ' The "19" group repeats the three 13–16 blocks (25, 26, 43) that course 334 uses under
        ' "17", with a different lead row.
        CriaMatriz8904(idCurso, 14, 29, "19", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 15, 13, "19", 25, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 16, 14, "19", 25, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 17, 15, "19", 25, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 18, 16, "19", 25, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 19, 13, "19", 26, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 20, 14, "19", 26, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 21, 15, "19", 26, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 22, 16, "19", 26, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 23, 13, "19", 43, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 24, 14, "19", 43, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 25, 15, "19", 43, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 26, 16, "19", 43, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 27, 437, "19", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 28, 200, "19", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 29, 30, "19", 0, New List(Of Integer) From {14, 15})
        ' The "20" group restricts every row to {16}. It contains only the 25 and 26 blocks, with
        ' no 43 block.
        CriaMatriz8904(idCurso, 30, 185, "20", 0, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 31, 207, "20", 0, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 32, 436, "20", 0, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 33, 435, "20", 0, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 34, 13, "20", 25, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 35, 14, "20", 25, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 36, 15, "20", 25, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 37, 16, "20", 25, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 38, 13, "20", 26, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 39, 14, "20", 26, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 40, 15, "20", 26, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 41, 16, "20", 26, New List(Of Integer) From {16})
        CriaMatriz8904(idCurso, 42, 70, "20", 0, New List(Of Integer) From {16})
        ' The second argument keeps counting up from 43 even though the fourth argument goes back
        ' to "18". Calls follow the sequence number, not the order of the string argument.
        CriaMatriz8904(idCurso, 43, 464, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 44, 145, "18", 0, New List(Of Integer) From {14, 15, 16})
        ' Rows in this group mix {14, 15} and {14, 15, 16} lists. Each row's list is passed on its
        ' own and is not inherited from the row above.
        CriaMatriz8904(idCurso, 45, 465, "18", 0, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 46, 466, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 47, 467, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 48, 468, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 49, 469, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 50, 470, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 51, 471, "18", 0, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 52, 472, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 53, 473, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 54, 474, "18", 0, New List(Of Integer) From {14, 15, 16})
        CriaMatriz8904(idCurso, 55, 475, "18", 0, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 56, 476, "18", 0, New List(Of Integer) From {14, 15})
        CriaMatriz8904(idCurso, 57, 477, "18", 0, New List(Of Integer) From {14, 15})
        ' The closing row repeats the 441, "18", {14} combination seen in the other two courses.
        ' Here it sits last in the sequence instead of first in its group.
        CriaMatriz8904(idCurso, 58, 441, "18", 0, New List(Of Integer) From {14})
    End Sub


End Class

End Namespace
