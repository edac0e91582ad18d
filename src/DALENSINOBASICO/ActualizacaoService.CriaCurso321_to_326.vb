' Sets up five courses, each identified by a three-character code and a display name, by calling
' CriaCurso8904 and then CriaMatriz8904 repeatedly with the integer it returns. Each method stops
' straight after CriaCurso8904 when that integer is -1, so no CriaMatriz8904 call is made for that
' course. Otherwise the same course value is passed to every later call, with the second argument
' counting up from 1 to 20. Positions 1 to 16 use identical arguments in all five methods, and the
' courses differ only from position 17 onward.
Imports InovarMais.Avaliacoes
Imports InovarMais.Core
Imports i9.Services
Imports LorroTix.DALAvaliacoes.Dtos

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService


        ''' <summary>
        ''' Builds course "321" and its twenty CriaMatriz8904 entries, in ascending order of the
        ''' second argument.
        ''' </summary>
        Private Sub CriaCurso321_Informatica()
            ' The returned integer is the first argument of every CriaMatriz8904 call below, so
            ' every entry is tied to this course.
            Dim c As Integer = CriaCurso8904("321", "Informática")

            ' A result of -1 skips all twenty calls. Any other value, including 0, goes on to add
            ' the entries.
            If c = -1 Then
                Exit Sub
            End If

            ' The last argument is a new List(Of Integer) built from an array literal on each
            ' call, so no two calls share one list instance.
            CriaMatriz8904(c, 1, 168, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 2, 434, 16, 0, {14, 15}.ToList())
            ' Positions 3 to 6 pass 13, 14, 15 and 16 with fifth argument 25. Positions 7 to 10
            ' repeat those four values with 26. Every other position passes 0 there.
            CriaMatriz8904(c, 3, 13, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 4, 14, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 5, 15, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 6, 16, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 7, 13, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 8, 14, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 9, 15, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 10, 16, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 11, 20, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 12, 23, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 13, 12, 16, 0, {14, 15, 16}.ToList())
            ' The fourth argument moves here from 16 to 17, holds for positions 14 to 16, and
            ' becomes 18 from position 17 to 20.
            CriaMatriz8904(c, 14, 5, 17, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 15, 421, 17, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 16, 190, 17, 0, {16}.ToList())
            ' Positions 17, 18 and 20 are where this course differs from the others. Position 18
            ' here passes only {16}.
            CriaMatriz8904(c, 17, 454, 18, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 18, 430, 18, 0, {16}.ToList())
            CriaMatriz8904(c, 19, 457, 18, 0, {14, 15, 16}.ToList())
            ' Position 20 uses 416 here, while courses 323 to 326 use 446.
            CriaMatriz8904(c, 20, 416, 18, 0, {14, 15, 16}.ToList())
        End Sub

        ''' <summary>
        ''' Builds course "323". Its argument lists match CriaCurso325_Mecanica call for call, so
        ''' editing one without the other makes the two diverge.
        ''' </summary>
        Private Sub CriaCurso323_ConstrucaoCivil()
            Dim c As Integer = CriaCurso8904("323", "Construção Civil")

            If c = -1 Then
                Exit Sub
            End If

            ' Positions 1 to 16 repeat course 321 exactly, including the lists {14, 15} and {16}
            ' at positions 15 and 16.
            CriaMatriz8904(c, 1, 168, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 2, 434, 16, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 3, 13, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 4, 14, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 5, 15, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 6, 16, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 7, 13, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 8, 14, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 9, 15, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 10, 16, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 11, 20, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 12, 23, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 13, 12, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 14, 5, 17, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 15, 421, 17, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 16, 190, 17, 0, {16}.ToList())
            ' Positions 17 and 18 split the list between them: {14} with 425, then {15, 16} with
            ' 426.
            CriaMatriz8904(c, 17, 425, 18, 0, {14}.ToList())
            CriaMatriz8904(c, 18, 426, 18, 0, {15, 16}.ToList())
            CriaMatriz8904(c, 19, 457, 18, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 20, 446, 18, 0, {14, 15, 16}.ToList())
        End Sub

        ''' <summary>
        ''' Builds course "324" with the same early exit on -1 as the other methods.
        ''' </summary>
        Private Sub CriaCurso324_ElectotecniaElectonica()
            Dim c As Integer = CriaCurso8904("324", "Electrotecnia / Electrónica")

            If c = -1 Then
                Exit Sub
            End If

            CriaMatriz8904(c, 1, 168, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 2, 434, 16, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 3, 13, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 4, 14, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 5, 15, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 6, 16, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 7, 13, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 8, 14, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 9, 15, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 10, 16, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 11, 20, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 12, 23, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 13, 12, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 14, 5, 17, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 15, 421, 17, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 16, 190, 17, 0, {16}.ToList())
            ' Differs from course 323 only at positions 17 and 18, which pass 427 and 452 with the
            ' same list split.
            CriaMatriz8904(c, 17, 427, 18, 0, {14}.ToList())
            CriaMatriz8904(c, 18, 452, 18, 0, {15, 16}.ToList())
            CriaMatriz8904(c, 19, 457, 18, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 20, 446, 18, 0, {14, 15, 16}.ToList())
        End Sub

        ''' <summary>
        ''' Builds course "325" with the same twenty argument sets as course 323.
        ''' </summary>
        Private Sub CriaCurso325_Mecanica()
            Dim c As Integer = CriaCurso8904("325", "Mecânica")

            If c = -1 Then
                Exit Sub
            End If

            CriaMatriz8904(c, 1, 168, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 2, 434, 16, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 3, 13, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 4, 14, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 5, 15, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 6, 16, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 7, 13, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 8, 14, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 9, 15, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 10, 16, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 11, 20, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 12, 23, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 13, 12, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 14, 5, 17, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 15, 421, 17, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 16, 190, 17, 0, {16}.ToList())
            ' Position 17 passes {14} and position 18 passes {15, 16}, as in course 323.
            CriaMatriz8904(c, 17, 425, 18, 0, {14}.ToList())
            CriaMatriz8904(c, 18, 426, 18, 0, {15, 16}.ToList())
            CriaMatriz8904(c, 19, 457, 18, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 20, 446, 18, 0, {14, 15, 16}.ToList())
        End Sub

        ''' <summary>
        ''' Builds course "326". It makes twenty-one CriaMatriz8904 calls, one more than the other
        ''' methods.
        ''' </summary>
        Private Sub CriaCurso326_Quimica()
            Dim c As Integer = CriaCurso8904("326", "Química")

            If c = -1 Then
                Exit Sub
            End If

            CriaMatriz8904(c, 1, 168, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 2, 434, 16, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 3, 13, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 4, 14, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 5, 15, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 6, 16, 16, 25, {14, 15}.ToList())
            CriaMatriz8904(c, 7, 13, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 8, 14, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 9, 15, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 10, 16, 16, 26, {14, 15}.ToList())
            CriaMatriz8904(c, 11, 20, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 12, 23, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 13, 12, 16, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 14, 5, 17, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 15, 421, 17, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 16, 190, 17, 0, {16}.ToList())
            CriaMatriz8904(c, 16, 187, 17, 0, {16}.ToList())
            ' Positions 17 and 18 here use 418 with {14, 15} and 420 with {16}.
            CriaMatriz8904(c, 17, 418, 18, 0, {14, 15}.ToList())
            CriaMatriz8904(c, 18, 420, 18, 0, {16}.ToList())
            ' Positions 19 and 20 match courses 323 to 325, ending with 446 and the full list {14,
            ' 15, 16}.
            CriaMatriz8904(c, 19, 457, 18, 0, {14, 15, 16}.ToList())
            CriaMatriz8904(c, 20, 446, 18, 0, {14, 15, 16}.ToList())
        End Sub

    End Class

End Namespace
