' Seeds the Basico database with fifteen new disciplines and seven courses, each with a curricular
' matrix and a per-year distribution of weekly load. Run passes control to the base MotherRun, and
' the ChildRun override creates the disciplines first and then calls one CriaCurso method per
' course. Each of those gets the course key from CriaCurso, builds a list of Matriz3 (three years)
' or Matriz6 (six years) rows and passes it to CriaMatrizes3 or CriaMatrizes6. Those insert one
' matrix row per discipline and then one distribution row per year through CriaMatriz and
' CriaDistribuicaoCurricularSecundario. A course is not inserted again when one with the same
' internal code exists, but matrix and distribution rows are inserted on every call.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix
Friend Class Regular_2012202
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Names the Basico database as the target of this update, the same database that every query
    ''' below writes to.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Basico
        End Get
    End Property

    ''' <summary>
    ''' Returns a fixed timestamp, so every call and every instance report the same creation moment.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 1, 8, 17, 35, 0)
        End Get
    End Property

    ''' <summary>
    ''' Shadows the inherited Run so that calls through IUpdateBD go to MotherRun with the school
    ''' key.
    ''' </summary>
    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The disciplines are created before any course because the matrices below refer to their ids,
    ''' such as 682 and 683 in course 511 and 690 to 696 in course 517.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaDisciplina(682, "Educação Moral e Cívica", "Ed. Moral Cívica", "E.M.Cívica", 1, True)
        CriaDisciplina(683, "Educação Manual e Plástica", "Ed. Manual Plástica", "E.M.Plástica", 1, True)
        CriaDisciplina(684, "Educação Visual e Plástica", "Ed. Visual Plástica", "E.V.Plástica", 1, True)
        CriaDisciplina(685, "Educação Laboral", "Ed. Laboral", "E.Laboral", 1, True)
        CriaDisciplina(686, "Informática", "Inf.", "Inf.", 1, True)
        CriaDisciplina(687, "Teoria e Prática do Design", "Teo. e Prát. do Design", "T.P.Design", 1, True)
        CriaDisciplina(688, "Técnica de Expressão Artística", "Téc. de Exp. Artística", "T.E.Artística", 1, True)
        CriaDisciplina(689, "Literatura", "Lit.", "Lit.", 1, True)

        ' These disciplines are given empty strings for both shorter names.
        CriaDisciplina(690, "Comunicação Linguística", "", "", 1, True)
        CriaDisciplina(691, "Comunicação Linguística e Literatura Infantil", "", "", 1, True)
        CriaDisciplina(692, "Conhecimento do Meio", "", "", 1, True)
        CriaDisciplina(693, "Representação Matemática", "", "", 1, True)
        CriaDisciplina(694, "Psicomotricidade", "", "", 1, True)
        CriaDisciplina(695, "Jogos", "", "", 1, True)
        CriaDisciplina(696, "Berçario", "", "", 1, True)

        ' Each course method runs on its own, and no course depends on another being created
        ' first.
        CriaCurso511()
        CriaCurso512()
        CriaCurso513()
        CriaCurso514()
        CriaCurso515()
        CriaCurso516()
        CriaCurso517()
    End Sub

#Region "Cursos"
    ''' <summary>
    ''' Builds a six-year course whose rows map the loads to year ids 69 to 74 in order.
    ''' </summary>
    Private Sub CriaCurso511()
        Dim pkCurso = CriaCurso("Ensino Primário", 37, 511)
        Dim lDisciplinas As New List(Of Matriz6)
        ' Worked example: discipline 4 gets CargaHorariaTotal 9+9+9+9+8+8 = 52 and six
        ' distribution rows, with load 9 on year 69 through year 72 and load 8 on years 73 and 74.
        lDisciplinas.Add(New Matriz6(4, "", 1, 9, 9, 9, 9, 8, 8, 69, 70, 71, 72, 73, 74))
        lDisciplinas.Add(New Matriz6(5, "", 2, 7, 7, 7, 7, 6, 6, 69, 70, 71, 72, 73, 74))
        ' Zero loads are not skipped, so this discipline still gets distribution rows for years 73
        ' and 74 with CargaHoraria 0.
        lDisciplinas.Add(New Matriz6(6, "", 3, 3, 3, 3, 3, 0, 0, 69, 70, 71, 72, 73, 74))
        lDisciplinas.Add(New Matriz6(17, "", 4, 0, 0, 0, 0, 4, 4, 69, 70, 71, 72, 73, 74))
        lDisciplinas.Add(New Matriz6(29, "", 5, 0, 0, 0, 0, 2, 2, 69, 70, 71, 72, 73, 74))
        lDisciplinas.Add(New Matriz6(30, "", 6, 0, 0, 0, 0, 2, 2, 69, 70, 71, 72, 73, 74))
        lDisciplinas.Add(New Matriz6(682, "", 7, 0, 0, 0, 0, 2, 2, 69, 70, 71, 72, 73, 74))
        lDisciplinas.Add(New Matriz6(683, "", 8, 2, 2, 2, 2, 2, 2, 69, 70, 71, 72, 73, 74))
        lDisciplinas.Add(New Matriz6(19, "", 9, 1, 1, 1, 1, 1, 1, 69, 70, 71, 72, 73, 74))
        lDisciplinas.Add(New Matriz6(20, "", 10, 2, 2, 2, 2, 2, 2, 69, 70, 71, 72, 73, 74))
        CriaMatrizes6(pkCurso, lDisciplinas)
    End Sub

    ''' <summary>
    ''' Builds a three-year course with year ids 75 to 77 and an empty component for every row.
    ''' </summary>
    Private Sub CriaCurso512()
        Dim pkCurso = CriaCurso("1º Ciclo do Ensino Secundário", 38, 512)
        Dim lDisciplinas As New List(Of Matriz3)
        lDisciplinas.Add(New Matriz3(4, "", 1, 4, 4, 4, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(13, "", 2, 3, 3, 3, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(14, "", 3, 3, 3, 3, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(5, "", 4, 4, 4, 4, 75, 76, 77))
        ' Discipline 187 gets total 2+2+3 = 7, split as 2, 2 and 3 across years 75, 76 and 77.
        lDisciplinas.Add(New Matriz3(187, "", 5, 2, 2, 3, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(190, "", 6, 3, 2, 2, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(191, "", 7, 2, 3, 2, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(30, "", 8, 2, 2, 3, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(29, "", 9, 3, 3, 2, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(20, "", 10, 2, 2, 2, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(682, "", 11, 1, 1, 1, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(684, "", 12, 2, 2, 2, 75, 76, 77))
        lDisciplinas.Add(New Matriz3(685, "", 13, 2, 2, 2, 75, 76, 77))
        CriaMatrizes3(pkCurso, lDisciplinas)
    End Sub

    Private Sub CriaCurso513()
        ' Rows are split between two components that are stored as the matrix Categoria, and this
        ' course uses year ids 78 to 80.
        Dim pkCurso = CriaCurso("Área de Ciências Físicas e Biológias", 39, 513)
        Dim lDisciplinas As New List(Of Matriz3)
        lDisciplinas.Add(New Matriz3(4, "Formação Geral", 1, 4, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(13, "Formação Geral", 2, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(14, "Formação Geral", 3, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(15, "Formação Geral", 4, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(16, "Formação Geral", 5, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(5, "Formação Geral", 6, 5, 4, 4, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(686, "Formação Geral", 7, 4, 0, 0, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(20, "Formação Geral", 8, 2, 2, 2, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(185, "Formação Geral", 9, 0, 2, 2, 78, 79, 80))

        ' Ordem carries on from the general block, giving 10 to 13 here, so each row keeps a
        ' distinct position within the course.
        lDisciplinas.Add(New Matriz3(190, "Formação Específica", 10, 4, 4, 4, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(191, "Formação Específica", 11, 4, 4, 4, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(187, "Formação Específica", 12, 4, 4, 4, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(188, "Formação Específica", 13, 0, 2, 2, 78, 79, 80))
        CriaMatrizes3(pkCurso, lDisciplinas)
    End Sub

    Private Sub CriaCurso514()
        ' Shares level 39 and year ids 78 to 80 with courses 513, 515 and 516. Only the internal
        ' code 514 tells it apart in the lookup in CriaCurso.
        Dim pkCurso = CriaCurso("Área de Artes Visuais", 39, 514)
        Dim lDisciplinas As New List(Of Matriz3)
        lDisciplinas.Add(New Matriz3(4, "Formação Geral", 1, 4, 4, 4, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(13, "Formação Geral", 2, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(14, "Formação Geral", 3, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(15, "Formação Geral", 4, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(16, "Formação Geral", 5, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(5, "Formação Geral", 6, 3, 0, 0, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(686, "Formação Geral", 7, 4, 0, 0, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(20, "Formação Geral", 8, 2, 2, 2, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(185, "Formação Geral", 9, 0, 2, 2, 78, 79, 80))

        lDisciplinas.Add(New Matriz3(69, "Formação Específica", 10, 3, 3, 2, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(687, "Formação Específica", 11, 0, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(341, "Formação Específica", 12, 3, 3, 0, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(259, "Formação Específica", 13, 2, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(688, "Formação Específica", 14, 3, 4, 4, 78, 79, 80))
        CriaMatrizes3(pkCurso, lDisciplinas)
    End Sub

    Private Sub CriaCurso515()
        ' Discipline 689 appears only in the third year here (0, 0, 4) but in years two and three
        ' in course 516.
        Dim pkCurso = CriaCurso("Área de Ciências Económico-Jurídicas", 39, 515)
        Dim lDisciplinas As New List(Of Matriz3)
        lDisciplinas.Add(New Matriz3(4, "Formação Geral", 1, 4, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(13, "Formação Geral", 2, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(14, "Formação Geral", 3, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(15, "Formação Geral", 4, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(16, "Formação Geral", 5, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(5, "Formação Geral", 6, 5, 4, 0, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(686, "Formação Geral", 7, 4, 0, 0, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(20, "Formação Geral", 8, 2, 2, 2, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(185, "Formação Geral", 9, 0, 2, 2, 78, 79, 80))

        lDisciplinas.Add(New Matriz3(436, "Formação Específica", 10, 3, 3, 2, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(443, "Formação Específica", 11, 3, 2, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(29, "Formação Específica", 12, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(36, "Formação Específica", 13, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(689, "Formação Específica", 14, 0, 0, 4, 78, 79, 80))
        CriaMatrizes3(pkCurso, lDisciplinas)
    End Sub

    Private Sub CriaCurso516()
        Dim pkCurso = CriaCurso("Área de Ciências Humanas", 39, 516)
        Dim lDisciplinas As New List(Of Matriz3)
        lDisciplinas.Add(New Matriz3(4, "Formação Geral", 1, 4, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(13, "Formação Geral", 2, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(14, "Formação Geral", 3, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(15, "Formação Geral", 4, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(16, "Formação Geral", 5, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(5, "Formação Geral", 6, 5, 4, 0, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(686, "Formação Geral", 7, 4, 0, 0, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(20, "Formação Geral", 8, 2, 2, 2, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(185, "Formação Geral", 9, 0, 2, 2, 78, 79, 80))

        ' Disciplines 13 to 16 appear a second time under the specific component, so this course
        ' gets two matrix rows for each of them. CriaMatriz tells the pair apart by Ordem and
        ' Categoria when it reads back the key.
        lDisciplinas.Add(New Matriz3(13, "Formação Específica", 10, 4, 4, 4, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(14, "Formação Específica", 11, 4, 4, 4, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(15, "Formação Específica", 12, 4, 4, 4, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(16, "Formação Específica", 13, 4, 4, 4, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(29, "Formação Específica", 14, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(36, "Formação Específica", 15, 3, 3, 3, 78, 79, 80))
        lDisciplinas.Add(New Matriz3(689, "Formação Específica", 16, 0, 2, 2, 78, 79, 80))
        CriaMatrizes3(pkCurso, lDisciplinas)
    End Sub

    Private Sub CriaCurso517()
        ' Builds a six-year course on year ids 63 to 68. Most disciplines carry load only in some
        ' of those years.
        Dim pkCurso = CriaCurso("Pré-Escolar", 36, 517)
        Dim lDisciplinas As New List(Of Matriz6)
        ' Discipline 696 totals 1+1+1 = 3, and its rows for years 66 to 68 are still inserted with
        ' load 0.
        lDisciplinas.Add(New Matriz6(696, "", 1, 1, 1, 1, 0, 0, 0, 63, 64, 65, 66, 67, 68))
        lDisciplinas.Add(New Matriz6(690, "", 2, 0, 0, 0, 2, 5, 0, 63, 64, 65, 66, 67, 68))
        lDisciplinas.Add(New Matriz6(691, "", 3, 0, 0, 0, 0, 0, 5, 63, 64, 65, 66, 67, 68))
        lDisciplinas.Add(New Matriz6(692, "", 4, 0, 0, 0, 1, 0, 0, 63, 64, 65, 66, 67, 68))
        lDisciplinas.Add(New Matriz6(693, "", 5, 0, 0, 0, 0, 5, 4, 63, 64, 65, 66, 67, 68))
        lDisciplinas.Add(New Matriz6(38, "", 6, 0, 0, 0, 0, 2, 4, 63, 64, 65, 66, 67, 68))
        lDisciplinas.Add(New Matriz6(588, "", 7, 0, 0, 0, 2, 5, 4, 63, 64, 65, 66, 67, 68))
        lDisciplinas.Add(New Matriz6(526, "", 8, 0, 0, 0, 2, 2, 3, 63, 64, 65, 66, 67, 68))
        lDisciplinas.Add(New Matriz6(694, "", 9, 0, 0, 0, 1, 2, 3, 63, 64, 65, 66, 67, 68))
        lDisciplinas.Add(New Matriz6(695, "", 10, 0, 0, 0, 0, 0, 4, 63, 64, 65, 66, 67, 68))
        CriaMatrizes6(pkCurso, lDisciplinas)
    End Sub
#End Region

    ''' <summary>
    ''' Returns the version label of this update as a fixed string.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.202"
    End Function

#Region "Cria cursos e Distribuição"
    ''' <summary>
    ''' Returns the primary key of the course with internal code codInterno, inserting the course
    ''' first only when no row has that code.
    ''' </summary>
    Private Function CriaCurso(curso As String, idNivel As Integer, codInterno As Integer) As Integer
        Dim byValue = By()
        ' The course name is bound as a parameter and written to both Nome and DecretoLei. Level
        ' and internal code are placed in the text, and the school, evaluation type and start year
        ' are fixed values.
        Dim query As String = "IF NOT EXISTS (SELECT * FROM C_Curso WHERE Codigo_Interno = '" & codInterno & "') INSERT INTO C_Curso (Nome, Abreviatura, Fk_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) VALUES (@curso, '', 1, GETDATE(), @byValue, GETDATE(), @byValue, @curso, " & idNivel & ", 1, 2, 0, " & codInterno & ", '', 0, 2000, 0)"
        SQL.X([Shared].BdItem.Basico, query, SQL.Parameter("curso", curso), SQL.Parameter("byValue", byValue))
        ' The key is read back by Codigo_Interno whether the row was just inserted or already
        ' existed, so running this again returns the existing course's key. The code is compared
        ' as a quoted string.
        Return SQL.Q([Shared].BdItem.Basico, "SELECT " & DALENSINOBASICO.Curso.Columns.Pk_Curso & " FROM " & DALENSINOBASICO.Tables.Curso & " WHERE " & DALENSINOBASICO.Curso.Columns.Codigo_Interno & " = '" & codInterno & "'", SQL.EmptyParam).FirstCell(Of Integer)(0)
    End Function

    ''' <summary>
    ''' For each row, creates the matrix entry with the sum of the three loads, then three
    ''' distribution rows with Ordem 1 to 3, pairing carga1 with idAno1 and so on.
    ''' </summary>
    Private Sub CriaMatrizes3(idCurso As Integer, lDisciplinas As List(Of Matriz3))
        For Each disciplina In lDisciplinas
            ' Example: a row with loads 4, 3 and 3 gives CargaHorariaTotal 10.
            Dim FK_MatrizCurricular As Integer = CriaMatriz(idCurso, disciplina.ordem, disciplina.idDisciplina, disciplina.componente, disciplina.carga1 + disciplina.carga2 + disciplina.carga3)
            CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular, 1, disciplina.carga1, disciplina.idAno1)
            CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular, 2, disciplina.carga2, disciplina.idAno2)
            CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular, 3, disciplina.carga3, disciplina.idAno3)
        Next
    End Sub

    ''' <summary>
    ''' Same as CriaMatrizes3 but for six years: the total is the sum of six loads, and six
    ''' distribution rows get Ordem 1 to 6.
    ''' </summary>
    Private Sub CriaMatrizes6(idCurso As Integer, lDisciplinas As List(Of Matriz6))
        For Each disciplina In lDisciplinas
            Dim FK_MatrizCurricular As Integer = CriaMatriz(idCurso, disciplina.ordem, disciplina.idDisciplina, disciplina.componente, disciplina.carga1 + disciplina.carga2 + disciplina.carga3 + disciplina.carga4 + disciplina.carga5 + disciplina.carga6)
            CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular, 1, disciplina.carga1, disciplina.idAno1)
            CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular, 2, disciplina.carga2, disciplina.idAno2)
            CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular, 3, disciplina.carga3, disciplina.idAno3)
            CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular, 4, disciplina.carga4, disciplina.idAno4)
            CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular, 5, disciplina.carga5, disciplina.idAno5)
            CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular, 6, disciplina.carga6, disciplina.idAno6)
        Next
    End Sub

    ''' <summary>
    ''' Inserts one C_MatrizCurricular row for the course, discipline, position and component,
    ''' marked active and shown in the grade sheet, and returns its new key.
    ''' </summary>
    Private Function CriaMatriz(idCurso As Integer, ordem As Integer, idDisc As Integer, comp As String, carga As Integer) As Integer
        Dim byValue = By()

        Dim query = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, DisciplinaActiva, MostraDisciplinaNaPauta) VALUES (" & idCurso & ", " & ordem & ", " & idDisc & ", @comp, '', GETDATE(), @byValue, GETDATE(), @byValue, 0, " & carga & ", 1, 1)"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, query, SQL.Parameter("comp", comp), SQL.Parameter("byValue", byValue))
        ' The new key is found by matching course, order, discipline and Categoria. If an earlier
        ' run left a matching row, the first cell of the result is what gets returned.
        query = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND Ordem = " & ordem & " AND Fk_Disciplina = " & idDisc & " AND Categoria = @comp"
        Return SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, query, SQL.Parameter("comp", comp)).FirstCell(Of Integer)(0)
    End Function

    ''' <summary>
    ''' Inserts one year's distribution row for the matrix entry, using a fixed school 1 and
    ''' evaluation type 2. Ordem is the year's position within the course.
    ''' </summary>
    Private Sub CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular As Integer, Ordem As Integer, CargaHoraria As Double, Fk_Ano As Integer)
        Dim byValue = By()

        ' CargaHoraria is a Double turned into text under the current culture, so any comma
        ' decimal separator is swapped for a point before it goes into the SQL text. The
        ' whole-number loads passed here have no separator to replace.
        Dim query = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) VALUES (" & FK_MatrizCurricular & ", 1, " & Fk_Ano & ", " & Ordem & ", 2, GETDATE(), @byValue, GETDATE(), @byValue, " & Replace(CargaHoraria, ",", ".") & ")"

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, query, SQL.Parameter("byValue", byValue))
    End Sub
#End Region

#Region "Matrizes"
    ''' <summary>
    ''' Holds one discipline row of a three-year matrix, where load k applies to year id k and
    ''' componente becomes the Categoria.
    ''' </summary>
    Private Class Matriz3
        Property idDisciplina As Integer
        Property componente As String
        Property ordem As Integer
        Property carga1 As Integer
        Property carga2 As Integer
        Property carga3 As Integer
        Property idAno1 As Integer
        Property idAno2 As Integer
        Property idAno3 As Integer

        Public Sub New(idDisciplina As Integer, componente As String, ordem As Integer, carga1 As Integer, carga2 As Integer, carga3 As Integer, idAno1 As Integer, idAno2 As Integer, idAno3 As Integer)
            Me.idDisciplina = idDisciplina
            Me.componente = componente
            Me.ordem = ordem
            Me.carga1 = carga1
            Me.carga2 = carga2
            Me.carga3 = carga3
            Me.idAno1 = idAno1
            Me.idAno2 = idAno2
            Me.idAno3 = idAno3
        End Sub
    End Class

    ''' <summary>
    ''' Holds one discipline row of a six-year matrix. The loads and year ids pair by position, from
    ''' carga1 with idAno1 through carga6 with idAno6.
    ''' </summary>
    Private Class Matriz6
        Property idDisciplina As Integer
        Property componente As String
        Property ordem As Integer
        Property carga1 As Integer
        Property carga2 As Integer
        Property carga3 As Integer
        Property carga4 As Integer
        Property carga5 As Integer
        Property carga6 As Integer
        Property idAno1 As Integer
        Property idAno2 As Integer
        Property idAno3 As Integer
        Property idAno4 As Integer
        Property idAno5 As Integer
        Property idAno6 As Integer

        Public Sub New(idDisciplina As Integer, componente As String, ordem As Integer, carga1 As Integer, carga2 As Integer, carga3 As Integer, carga4 As Integer, carga5 As Integer, carga6 As Integer, idAno1 As Integer, idAno2 As Integer, idAno3 As Integer, idAno4 As Integer, idAno5 As Integer, idAno6 As Integer)
            Me.idDisciplina = idDisciplina
            Me.componente = componente
            Me.ordem = ordem
            Me.carga1 = carga1
            Me.carga2 = carga2
            Me.carga3 = carga3
            Me.carga4 = carga4
            Me.carga5 = carga5
            Me.carga6 = carga6
            Me.idAno1 = idAno1
            Me.idAno2 = idAno2
            Me.idAno3 = idAno3
            Me.idAno4 = idAno4
            Me.idAno5 = idAno5
            Me.idAno6 = idAno6
        End Sub
    End Class
#End Region

End Class
End Namespace
