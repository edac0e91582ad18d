' Updates the Ensino database in one step: it sets the DecretoLei text of the course with internal
' code 479, creates a secondary course through the inherited CriaCursoSecundario, and fills that
' course's curriculum with one CriaMatriz call per discipline. Each CriaMatriz call inserts a
' matrix row, reads its key back, links it to a discipline type and writes one distribution row
' for each year with a nonzero load. Run only passes pkEscola to the inherited MotherRun, and
' ChildRun does not use it.
Namespace LorroTix

    Friend Class Regular_2012304
        Inherits RegularHelper
        Implements IUpdateBD

        ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Ensino
            End Get
        End Property

        ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2017, 12, 20, 14, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.304"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Core.SQL.X(Core.Shared.BdItem.Ensino, "update c_curso set DecretoLei='Portaria 259/2013' where codigo_interno = 479")

            ' Every matrix below is keyed by the returned idCurso, so the course must be created
            ' before any CriaMatriz call.
            Dim idCurso As Integer = CriaCursoSecundario("Curso Científico-Tecnológico de Educação Social (2017)", "Portaria 241/2017", 629)

            ' In every call the total load equals the sum of the three yearly loads, for example 4
            ' + 4 + 3 = 11 here. ordem runs from 1 to 33 without repeats.
            CriaMatriz(idCurso, 168, 0, "Geral", 11, 1, {4, 4, 3}, 8)
            CriaMatriz(idCurso, 13, 25, "Geral", 6, 3, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 14, 25, "Geral", 6, 4, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 15, 25, "Geral", 6, 5, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 16, 25, "Geral", 6, 6, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 13, 26, "Geral", 6, 7, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 14, 26, "Geral", 6, 8, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 15, 26, "Geral", 6, 9, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 16, 26, "Geral", 6, 10, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 13, 43, "Geral", 6, 11, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 14, 43, "Geral", 6, 12, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 15, 43, "Geral", 6, 13, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 16, 43, "Geral", 6, 14, {3, 3, 0}, 9)
            CriaMatriz(idCurso, 185, 0, "Geral", 6, 15, {3, 3, 0}, 8)
            CriaMatriz(idCurso, 20, 0, "Geral", 6, 16, {2, 2, 2}, 8)
            CriaMatriz(idCurso, 12, 0, "Geral", 3, 17, {1, 1, 1}, 15)
            CriaMatriz(idCurso, 203, 0, "Científica", 7, 18, {4, 3, 0}, 10)
            CriaMatriz(idCurso, 30, 0, "Científica", 7, 19, {4, 3, 0}, 10)
            CriaMatriz(idCurso, 208, 0, "Científica", 8, 20, {3, 3, 2}, 10)
            CriaMatriz(idCurso, 231, 0, "Tecnológica", 4, 21, {2, 2, 0}, 11)
            CriaMatriz(idCurso, 590, 0, "Tecnológica", 2, 22, {0, 0, 2}, 11)
            CriaMatriz(idCurso, 39, 0, "Tecnológica", 5, 23, {2, 2, 1}, 11)
            CriaMatriz(idCurso, 588, 0, "Tecnológica", 5, 24, {2, 2, 1}, 11)
            CriaMatriz(idCurso, 526, 0, "Tecnológica", 5, 25, {2, 2, 1}, 11)
            CriaMatriz(idCurso, 233, 0, "Tecnológica", 6, 26, {3, 3, 0}, 11)
            CriaMatriz(idCurso, 449, 0, "Tecnológica", 6, 27, {3, 3, 0}, 11)
            CriaMatriz(idCurso, 589, 0, "Tecnológica", 2, 28, {0, 0, 2}, 11)
            CriaMatriz(idCurso, 380, 0, "Tecnológica", 2, 29, {2, 0, 0}, 11)
            CriaMatriz(idCurso, 591, 0, "Tecnológica", 2, 30, {0, 0, 2}, 11)
            CriaMatriz(idCurso, 235, 0, "Tecnológica", 6, 31, {0, 0, 6}, 11)
            CriaMatriz(idCurso, 227, 0, "Tecnológica", 1, 32, {0, 0, 1}, 13)
            CriaMatriz(idCurso, 502, 0, "Tecnológica", 1, 33, {0, 0, 1}, 14)
        End Sub

        Private Sub CriaMatriz(idCurso As Integer, idDisciplina As Integer, idGrupo As Integer, componente As String, carga As Integer, ordem As Integer,
                               lAnos As IEnumerable(Of Integer), idTipo As Integer)
            Core.SQL.X(Core.Shared.BdItem.Ensino, "insert into c_matrizcurricular (FK_Curso, ordem, FK_Disciplina, Categoria, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, MostraDisciplinaNaPauta, DisciplinaActiva, ComplementoCurricular) " &
                                       " values (" & idCurso & ", " & ordem & ", " & idDisciplina & ", '" & componente & "', " & idGrupo & ", " & carga & ", 1, 1, 0)")
            ' The new key is looked up by course, discipline and order, so that triple must match
            ' only the row just inserted. Disciplines 13 to 16 each appear three times, but always
            ' with different orders.
            Dim idM As Integer = Core.SQL.Q(Core.Shared.BdItem.Ensino, "select pk_matrizcurricular from c_matrizcurricular where fk_curso = " & idCurso & " and fk_disciplina = " & idDisciplina & " and ordem = " & ordem).FirstCell(0)
            Core.SQL.X(Core.Shared.BdItem.Ensino, "insert into C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina) " &
                                       " values (" & idM & ", " & idTipo & ")")
            Dim cont As Integer = 1
            ' Year ids start at 14 and advance once per element, whether or not a row is written.
            ' So {3, 3, 0} writes years 14 and 15 with orders 1 and 2, while {0, 0, 2} writes only
            ' year 16 with order 1.
            Dim idAno As Integer = 14
            For Each ano As Integer In lAnos
                If ano = 0 Then
                    idAno += 1
                Else
                    ' cont counts only the rows actually written, which keeps the orders
                    ' consecutive from 1. fk_escola is fixed at 1 and fk_tipoavaliacao at 2.
                    Core.SQL.Q(Core.Shared.BdItem.Ensino, "insert into c_distribuicaocurricular (fk_matrizcurricular, fk_escola, fk_ano, ordem, fk_tipoavaliacao, cargahoraria)" &
                               " values (" & idM & ", 1, " & idAno & ", " & cont & ", 2, " & ano & ")")
                    cont += 1
                    idAno += 1
                End If
            Next
        End Sub

    End Class

End Namespace
