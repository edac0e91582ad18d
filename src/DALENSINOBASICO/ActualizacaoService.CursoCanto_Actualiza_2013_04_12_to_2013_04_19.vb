' Sets up course data for a school database, as dated update steps plus two helpers that each
' build one artistic course. Each helper first creates the course with CriaCursoArtistico, then
' passes the returned id to a series of CriaMatrizArtistico calls, so the course must exist before
' any of its matrix rows. Actualiza_2013_04_16_20_00_00 instead finds existing courses by internal
' code through a SQL query and adds CriaMatriz8904 rows to each one found. The remaining steps
' delegate to CriaCurso348_Animacao_Social and CriaCampo.
Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService


    ''' <summary>
    ''' Creates the course under code "346" and then adds its matrix rows. In every call the last
    ''' two lists are paired by position. For example, {14, 15, 16} with {4, 4, 5} pairs 14 with 4,
    ''' 15 with 4 and 16 with 5. Every call here keeps both lists the same length.
    ''' </summary>
    Private Sub CursoSecundarioCanto()

        Dim idCursoBase As Integer = CriaCursoArtistico("346", "Curso Secundário de Canto")

        CriaMatrizArtistico(idCursoBase, 1, 168, 21, 0, {14, 15, 16}.ToList(), {4, 4, 5}.ToList())
        ' Rows 2 to 13 cycle the third argument through 13, 14, 15 and 16 three times. The fifth
        ' argument tells the three groups apart: 25, then 26, then 43. Rows 1 and 14 pass 0 there
        ' instead.
        CriaMatrizArtistico(idCursoBase, 2, 13, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 3, 14, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 4, 15, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 5, 16, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 6, 13, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 7, 14, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 8, 15, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 9, 16, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 10, 13, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 11, 14, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 12, 15, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 13, 16, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 14, 185, 21, 0, {14, 15}.ToList(), {4, 4}.ToList())

        '3º Ciclo Base
        CriaMatrizArtistico(idCursoBase, 15, 20, 21, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())
        ' Rows 16 to 18 use type 23 and rows 19 and 20 use type 24. Their values stay constant
        ' across 14, 15 and 16.
        CriaMatrizArtistico(idCursoBase, 16, 216, 23, 0, {14, 15, 16}.ToList(), {3, 3, 3}.ToList())
        CriaMatrizArtistico(idCursoBase, 17, 47, 23, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())
        CriaMatrizArtistico(idCursoBase, 18, 312, 23, 0, {14, 15, 16}.ToList(), {3, 3, 3}.ToList())
        CriaMatrizArtistico(idCursoBase, 19, 313, 24, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())
        CriaMatrizArtistico(idCursoBase, 20, 49, 24, 0, {14, 15, 16}.ToList(), {3, 3, 3}.ToList())

        'Ensaios
        CriaMatrizArtistico(idCursoBase, 30, 15, 26, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())
        ' The second argument jumps from 20 to 30 for this block and from 35 to 45 for the options
        ' row, so these values are not consecutive.
        CriaMatrizArtistico(idCursoBase, 31, 504, 26, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 32, 505, 26, 0, {15, 16}.ToList(), {1, 1}.ToList())
        CriaMatrizArtistico(idCursoBase, 33, 506, 26, 0, {15, 16}.ToList(), {1, 1}.ToList())
        CriaMatrizArtistico(idCursoBase, 34, 319, 26, 0, {15, 16}.ToList(), {1, 1}.ToList())
        CriaMatrizArtistico(idCursoBase, 35, 507, 26, 0, {15, 16}.ToList(), {1, 1}.ToList())

        'Opções
        CriaMatrizArtistico(idCursoBase, 45, 12, 27, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())
        'Prova Final de Ciclo
        CriaMatrizArtistico(idCursoBase, 46, 502, 28, 0, {16}.ToList(), {176}.ToList())

    End Sub


    ''' <summary>
    ''' Builds the course with code "347" in the same way. Rows 1 to 18 are identical to
    ''' CursoSecundarioCanto. After that, rows 28 to 30 hold type 24, rows 31 and 32 are ensaios,
    ''' and the options and final exam take 42 and 43 instead of 45 and 46.
    ''' </summary>
    Private Sub CursoSecundarioCantoGregoriano()
        Dim idCursoBase As Integer = CriaCursoArtistico("347", "Curso Secundário de Canto Gregoriano")
        CriaMatrizArtistico(idCursoBase, 1, 168, 21, 0, {14, 15, 16}.ToList(), {4, 4, 5}.ToList())
        CriaMatrizArtistico(idCursoBase, 2, 13, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 3, 14, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 4, 15, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 5, 16, 22, 25, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 6, 13, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 7, 14, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 8, 15, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 9, 16, 22, 26, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 10, 13, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 11, 14, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 12, 15, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 13, 16, 22, 43, {14, 15}.ToList(), {4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 14, 185, 21, 0, {14, 15}.ToList(), {4, 4}.ToList())

        '3º Ciclo Base
        CriaMatrizArtistico(idCursoBase, 15, 20, 21, 0, {14, 15, 16}.ToList(), {4, 4, 4}.ToList())
        CriaMatrizArtistico(idCursoBase, 16, 216, 23, 0, {14, 15, 16}.ToList(), {3, 3, 3}.ToList())
        CriaMatrizArtistico(idCursoBase, 17, 47, 23, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())
        CriaMatrizArtistico(idCursoBase, 18, 312, 23, 0, {14, 15, 16}.ToList(), {3, 3, 3}.ToList())

        'Disciplinas base de Canto Gregoriano
        CriaMatrizArtistico(idCursoBase, 28, 314, 24, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())
        CriaMatrizArtistico(idCursoBase, 29, 49, 24, 0, {14, 15, 16}.ToList(), {3, 3, 3}.ToList())
        CriaMatrizArtistico(idCursoBase, 30, 501, 24, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())

        'Ensaios
        CriaMatrizArtistico(idCursoBase, 31, 319, 26, 0, {15, 16}.ToList(), {1, 1}.ToList())
        CriaMatrizArtistico(idCursoBase, 32, 508, 26, 0, {15, 16}.ToList(), {1, 1}.ToList())

        'Opções
        CriaMatrizArtistico(idCursoBase, 42, 12, 27, 0, {14, 15, 16}.ToList(), {2, 2, 2}.ToList())

        'Prova Final de Ciclo
        CriaMatrizArtistico(idCursoBase, 43, 502, 28, 0, {16}.ToList(), {176}.ToList())
    End Sub

    ''' <summary>
    ''' A single step that delegates the whole course creation to CriaCurso348_Animacao_Social.
    ''' </summary>
    Private Sub Actualiza_2013_04_12_20_00_00()
        'Curso Secundário de Animação Social
        CriaCurso348_Animacao_Social()
    End Sub

    ''' <summary>
    ''' For each of the four course codes, runs a lookup and adds four CriaMatriz8904 rows. The rows
    ''' differ only in the third argument, which runs from 13 to 16.
    ''' </summary>
    Private Sub Actualiza_2013_04_16_20_00_00()
        Dim cursos() = New Integer() {327, 330, 333, 335}
        For Each CodCurso In cursos
            Dim SQL As String =
                "SELECT * FROM " &
                Tables.Curso &
                " WHERE " &
                Curso.Columns.Codigo_Interno &
                " = " &
                CodCurso

            ' CodCurso comes from the fixed Integer array, so its digits are concatenated directly
            ' into the WHERE clause.
            Dim dt As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, SQL).Tables(0)

            If dt.Rows.Count = 0 Then
                ' Continue For moves on to the next code, so one missing code does not skip the
                ' codes after it in the array.
                Continue For
            End If

            ' Takes the first column of the first returned row as the course id. If several rows
            ' share the code, only the first is used.
            Dim idCurso = CInt(dt.Rows(0)(0))

            ' All four calls pass the same list {14, 15, 16} and the same fixed values 10, 16 and
            ' 43.
            CriaMatriz8904(idCurso, 10, 13, 16, 43, {14, 15, 16}.ToList())
            CriaMatriz8904(idCurso, 10, 14, 16, 43, {14, 15, 16}.ToList())
            CriaMatriz8904(idCurso, 10, 15, 16, 43, {14, 15, 16}.ToList())
            CriaMatriz8904(idCurso, 10, 16, 16, 43, {14, 15, 16}.ToList())
        Next
    End Sub

    Private Sub Actualiza_2013_04_19_17_55_00()
        ' Passes the name DataConclusaoPIEF, the table name M_Matricula and the SQL type DATETIME.
        CriaCampo("DataConclusaoPIEF", "M_Matricula", "DATETIME")
    End Sub

End Class
End Namespace
