' Builds secondary-level course records and their curriculum rows, and prepares the artistic
' courses, as part of the partial ActualizacaoService class. Each CriaCursoNNN method creates one
' course through CriaCurso8904 and stops if it gets -1 back. Otherwise it passes the returned id
' to CriaMatriz8904 for a fixed list of matrix rows. CursosArtisticos first makes sure the
' artistic discipline types exist in C_TipoDisciplinaSecundario, then adds disciplines 495 to 508,
' and only after that calls the eight artistic course builders in a fixed order. Its SQL runs
' against SubsonicProviderHelpers.Basico.
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Cursos"

#Region "Ensino Secundário"

#Region "Cursos Tecnológicos"

    ''' <summary>
    ''' Registers course "336" with 24 matrix rows. The second argument of each CriaMatriz8904 call
    ''' numbers the rows 1 to 24 in order, and the last argument is a list drawn from 14, 15 and 16.
    ''' </summary>
    Private Sub CriaCurso336_DesenhoProj()

        Dim cursoId = CriaCurso8904("336", "Desenho de Projecto Engenharia e Arquitectura")

        ' -1 is the only result treated as failure. On it no matrix rows are written, so rows are
        ' never created under an invalid course id.
        If cursoId = -1 Then
            Return
        End If

        CriaMatriz8904(cursoId, 1, 168, 16, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 2, 185, 16, 0, {14, 15}.ToList)

        ' Rows 3 to 6 and rows 7 to 10 repeat the same third values 13 to 16 but differ in the
        ' fifth argument, 25 versus 26. Every other row in this course passes 0 there.
        CriaMatriz8904(cursoId, 3, 13, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 4, 14, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 5, 15, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 6, 16, 16, 25, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 7, 13, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 8, 14, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 9, 15, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 10, 16, 16, 26, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 11, 20, 16, 0, {14, 15, 16}.ToList)

        CriaMatriz8904(cursoId, 12, 202, 17, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 13, 215, 17, 0, {14, 15, 16}.ToList)

        CriaMatriz8904(cursoId, 14, 241, 17, 0, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 15, 186, 17, 0, {16}.ToList)

        CriaMatriz8904(cursoId, 16, 260, 18, 0, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 17, 189, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 18, 479, 18, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 19, 480, 18, 0, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 20, 481, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 21, 482, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 22, 427, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 23, 428, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 24, 9, 18, 0, {16}.ToList)

    End Sub

    ''' <summary>
    ''' Course "337" shares rows 1 to 13 with course 336 and then diverges. It swaps 241 and 186 for
    ''' 270 and 204 in rows 14 and 15 and has its own final group.
    ''' </summary>
    Private Sub CriaCurso337_InformaticaGestao()

        Dim cursoId = CriaCurso8904("337", "Informática de Gestão")

        If cursoId = -1 Then
            Return
        End If

        CriaMatriz8904(cursoId, 1, 168, 16, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 2, 185, 16, 0, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 3, 13, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 4, 14, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 5, 15, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 6, 16, 16, 25, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 7, 13, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 8, 14, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 9, 15, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 10, 16, 16, 26, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 11, 20, 16, 0, {14, 15, 16}.ToList)

        CriaMatriz8904(cursoId, 12, 202, 17, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 13, 215, 17, 0, {14, 15, 16}.ToList)

        CriaMatriz8904(cursoId, 14, 270, 17, 0, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 15, 204, 17, 0, {16}.ToList)

        CriaMatriz8904(cursoId, 16, 205, 18, 0, {14, 15, 16}.ToList)
        ' Value 481 also appears in course 336, but there it sits at row 20 with only {16}, while
        ' here it is row 17 with the full list.
        CriaMatriz8904(cursoId, 17, 481, 18, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 18, 483, 18, 0, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 19, 484, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 20, 227, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 21, 228, 18, 0, {16}.ToList)
        ' The row numbers jump from 21 to 24 here, so this last row keeps the same position 24 and
        ' value 9 as in the other three courses.
        CriaMatriz8904(cursoId, 24, 9, 18, 0, {16}.ToList)

    End Sub

    ''' <summary>
    ''' Course "338" is identical to course 336 for rows 1 to 17. The differences start at row 18.
    ''' </summary>
    Private Sub CriaCurso338_ElectronicaComp()

        Dim cursoId = CriaCurso8904("338", "Electrónica e Computadores")

        If cursoId = -1 Then
            Return
        End If

        CriaMatriz8904(cursoId, 1, 168, 16, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 2, 185, 16, 0, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 3, 13, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 4, 14, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 5, 15, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 6, 16, 16, 25, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 7, 13, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 8, 14, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 9, 15, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 10, 16, 16, 26, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 11, 20, 16, 0, {14, 15, 16}.ToList)

        CriaMatriz8904(cursoId, 12, 202, 17, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 13, 215, 17, 0, {14, 15, 16}.ToList)

        CriaMatriz8904(cursoId, 14, 241, 17, 0, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 15, 186, 17, 0, {16}.ToList)

        CriaMatriz8904(cursoId, 16, 260, 18, 0, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 17, 189, 18, 0, {16}.ToList)

        ' From here on the values differ from course 336, although rows 22 to 24 (227, 228, 9)
        ' match the endings of courses 337 and 339.
        CriaMatriz8904(cursoId, 18, 485, 18, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 19, 456, 18, 0, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 20, 486, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 21, 487, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 22, 227, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 23, 228, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 24, 9, 18, 0, {16}.ToList)

    End Sub

    ''' <summary>
    ''' Course "339" has 28 rows, the most in this file. It keeps the shared rows 1 to 11 but
    ''' replaces the middle block with a longer one.
    ''' </summary>
    Private Sub CriaCurso339_ComunicacaoSocial()

        Dim cursoId = CriaCurso8904("339", "Comunicação Social")

        If cursoId = -1 Then
            Return
        End If

        CriaMatriz8904(cursoId, 1, 168, 16, 0, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 2, 185, 16, 0, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 3, 13, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 4, 14, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 5, 15, 16, 25, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 6, 16, 16, 25, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 7, 13, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 8, 14, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 9, 15, 16, 26, {14, 15}.ToList)
        CriaMatriz8904(cursoId, 10, 16, 16, 26, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 11, 20, 16, 0, {14, 15, 16}.ToList)

        CriaMatriz8904(cursoId, 12, 208, 17, 0, {14, 15, 16}.ToList)

        CriaMatriz8904(cursoId, 13, 270, 17, 0, {14, 15}.ToList)

        CriaMatriz8904(cursoId, 14, 204, 17, 0, {14, 15}.ToList)

        ' Rows 15 to 22 pair third values 13 to 16 with fifth values 26 and then 43, all under 17
        ' and with the full list {14, 15, 16}. This differs from the two-value lists used for the
        ' similar pattern in rows 3 to 10.
        CriaMatriz8904(cursoId, 15, 13, 17, 26, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 16, 14, 17, 26, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 17, 15, 17, 26, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 18, 16, 17, 26, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 19, 13, 17, 43, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 20, 14, 17, 43, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 21, 15, 17, 43, {14, 15, 16}.ToList)
        CriaMatriz8904(cursoId, 22, 16, 17, 43, {14, 15, 16}.ToList)

        CriaMatriz8904(cursoId, 23, 488, 18, 0, {14, 15, 16}.ToList)
        ' This is the only row in the file whose list is {15, 16}.
        CriaMatriz8904(cursoId, 24, 489, 18, 0, {15, 16}.ToList)
        CriaMatriz8904(cursoId, 25, 490, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 26, 227, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 27, 228, 18, 0, {16}.ToList)
        CriaMatriz8904(cursoId, 28, 9, 18, 0, {16}.ToList)

    End Sub

    Private Sub CursosArtisticos()
        Dim query As String
        ' Only two of the eight designations inserted below are checked. If either of them is
        ' present, the whole insert is skipped, so a table holding only some of the eight gets
        ' none added.
        query = "SELECT * FROM C_TipoDisciplinaSecundario WHERE Designacao IN ('GeralArtistica', 'FCTArtistica')"
        Dim tb As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, query).Tables(0)

        If tb.Rows.Count = 0 Then
            ' The column-list prefix is reused for eight INSERT statements. They are joined with
            ' semicolons and sent as one batch through a single ExecuteSQL call. GETDATE() fills
            ' both the created and modified timestamps.
            query = "INSERT INTO C_TipoDisciplinaSecundario (Designacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query & " ('GeralArtistica', GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ'); " &
                       query & " ('LEArtistica', GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ'); " &
                       query & " ('CientificaObrigatoriaArtistica', GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ'); " &
                       query & " ('CientificaOpcaoArtistica', GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ'); " &
                       query & " ('TécnicaObrigatoriaArtistica', GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ'); " &
                       query & " ('TécnicaOpcaoArtistica', GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ'); " &
                       query & " ('RMCArtistica', GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ'); " &
                       query & " ('FCTArtistica', GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ'); ")
        End If

        ' Disciplines get fixed ids 495 to 508, each with a full name, a short name and an
        ' abbreviation, and 1 as the last argument. All of them are created before any of the
        ' artistic course builders below is called.
        CriaNovasDisciplinas(495, "Imagem e Som B", "Imagem Som B", "I.S. B", 1)
        CriaNovasDisciplinas(496, "Projecto e Tecnologias", "P. Tecnologias", "P.T.", 1)
        CriaNovasDisciplinas(497, "Física e Química Aplicadas", "F.Q. Aplicadas", "FQ Apl.", 1)
        CriaNovasDisciplinas(498, "Gestão das Artes", "Gestão Artes", "G.A.", 1)
        CriaNovasDisciplinas(499, "Imagem e Som A", "Imagem Som A", "I.S. A", 1)
        CriaNovasDisciplinas(500, "Línguas de Repertório", "Línguas Repertório", "L.R.", 1)
        CriaNovasDisciplinas(501, "Técnica Vocal", "Técnica Vocal", "T.V.", 1)
        CriaNovasDisciplinas(502, "Formação em Contexto de Trabalho", "F.C.T.", "FCT", 1)
        CriaNovasDisciplinas(503, "Técnicas de dança contemporânea", "T.D.C", "TDC", 1)
        CriaNovasDisciplinas(504, "Italiano", "Ital.", "It", 1)
        CriaNovasDisciplinas(505, "Prática de Canto Gregoriano", "P.C. Greg.", "PCG", 1)
        CriaNovasDisciplinas(506, "Arte de Representar", "A. Rep.", "A.R.", 1)
        CriaNovasDisciplinas(507, "Correpetição", "Correp.", "C.", 1)
        CriaNovasDisciplinas(508, "Coro Gregoriano", "C. Grego.", "C.G.", 1)

        ' The eight course builders run in this order, after the type check and the discipline
        ' creation above have completed.
        CursoDesignComunicacao()
        CursoDesignProduto()
        CursoProducaoArtistica()
        CursoComunicacaoAudioVisual()
        CursoSecundarioDanca()
        CursoSecundarioMusica()
        CursoSecundarioCanto()
        CursoSecundarioCantoGregoriano()
    End Sub

#End Region

#End Region

#End Region

End Class
End Namespace
