' Seeds disciplines and three courses, each with a curricular matrix and per-year hour
' distribution. ChildRun first registers the disciplines, then builds each course in turn.
' Building a course inserts it if its internal code is absent, reads its key back, fills a list of
' Matriz3 or Matriz6 entries and passes that list to CriaMatrizes3 or CriaMatrizes6. Those create
' one matrix row per entry, with the summed hours as its total, followed by one distribution row
' per year. Each insert shown here is guarded by IF NOT EXISTS, and course and matrix keys are
' read back by their lookup columns, so a rerun reuses existing rows.
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012211
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Basico
        End Get
    End Property

    ''' <summary>
    ''' Fixed timestamp reported through IUpdateBD.CreatedOn; it does not depend on when the update
    ''' runs.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 4, 29, 17, 19, 0)
        End Get
    End Property

    ''' <summary>
    ''' Delegates to MotherRun from RegularHelper with the same school key; ChildRun ignores
    ''' pkEscola, and the inserts below always use school 1.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The discipline ids given to CriaDisciplina here are the ones the course lists below use as
    ''' FK_Disciplina, so these calls come before the course builders.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        '-1. Criar disciplinas
        CriaDisciplina(698, "Segunda Lengua: Inglés", "Ing (SL, 1)", "I (SL, 1)", 1, True)

        CriaDisciplina(699, "Pensamiento matemático", "P. Mat.", "PM", 1, True)
        CriaDisciplina(700, "Exploración y conocimiento del mundo", "E.C.Mundo", "ECM", 1, True)
        CriaDisciplina(701, "Desarrollo físico y salud", "D.F.Salud", "DFS", 1, True)
        CriaDisciplina(702, "Desarrollo personal y social", "D.P.Social", "DPS", 1, True)
        CriaDisciplina(703, "Expresión y apreciación artísticas", "E.A.Art.", "EAA", 1, True)

        '--Primaria        
        CriaDisciplina(704, "Español", "Esp", "E", 1, True)
        CriaDisciplina(705, "Matemáticas", "Mat", "M", 1, True)
        CriaDisciplina(706, "Exploración de la Naturaleza y la Sociedad", "E.N.Soc.", "ENS", 1, True)
        CriaDisciplina(707, "Ciencias Naturales", "C.Nat.", "CN", 1, True)
        CriaDisciplina(708, "La Entidad donde Vivo", "E.Vivo", "EV", 1, True)
        CriaDisciplina(709, "Geografía", "Geo", "G", 1, True)
        CriaDisciplina(710, "Historia", "Hst", "H", 1, True)
        CriaDisciplina(711, "Formación Civica y Ética", "F.C.Ética", "FCE", 1, True)
        CriaDisciplina(712, "Educación Física", "E. Fís.", "EF", 1, True)
        CriaDisciplina(713, "Educación Artística", "Ed. Art.", "EA", 1, True)


        '--Secundária
        CriaDisciplina(714, "Español I, II y III", "Esp (I,II,III, 1)", "E", 1, True)
        CriaDisciplina(715, "Segunda Lengua: Inglés I, II, III", "Ing I,II,III (SL, 1)", "I (SL, 1)", 1, True)
        CriaDisciplina(716, "Matemáticas I, II y III", "Mat (I,II,III, 1)", "M", 1, True)
        CriaDisciplina(717, "Ciencias I (énfasis en Biología, 1)", "C.I (Bio, 1)", "C I", 1, True)
        CriaDisciplina(718, "Ciencias II (énfasis en Física, 1)", "C.II (Fís., 1)", "C II", 1, True)
        CriaDisciplina(719, "Ciencias III (énfasis en Química, 1)", "C.III (Quí., 1)", "C III", 1, True)
        CriaDisciplina(720, "Tecnología I, II y III", "Tec (I,II,III, 1)", "Tec", 1, True)
        CriaDisciplina(721, "Geografia de México y del Mundo", "G.M.Mundo", "GMM", 1, True)
        CriaDisciplina(722, "Historia I y II", "Hst (I,II, 1)", "H", 1, True)
        CriaDisciplina(723, "Asignatura Estatal", "A. Estatal", "AE", 1, True)
        CriaDisciplina(724, "Formación Civica y Ética I y II", "F.C.Ética (I,II, 1)", "FCE", 1, True)
        CriaDisciplina(725, "Tutoria", "Tut", "Tut", 1, True)
        CriaDisciplina(726, "Educación Fisica I, II y III", "E. Fís.(I,II,III, 1)", "EF", 1, True)
        CriaDisciplina(727, "Artes I, II y III (Música, Danza, Teatro o Artes Visuales, 1)", "Artes(I,II,III, 1)", "A", 1, True)

        '-0. Criar disciplinas de quinta
        CriaDisciplina(728, "Lenguaje y comunicación", "L.Com.", "LC", 1, True)


        '0. Criar toda a estrutura do curso
        CriaCurso1()
        ' Each course builder reads its own course key back before creating matrices, so the three
        ' calls do not depend on one another's results.
        CriaCurso2()
        CriaCurso3()
    End Sub

    Private Sub CriaCurso1()
        '1. Criar préescolar
        Dim idCurso As Integer = CriaCurso("Preescolar", 40, 518)

        ' Each entry gives a discipline, a component label, an order, three yearly loads and three
        ' year keys. For example, 698 has loads 0, 0, 1, so its matrix total is 1, and years 81
        ' and 82 still get distribution rows with load 0.
        Dim lDisciplinas As New List(Of Matriz3)
        lDisciplinas.Add(New Matriz3(728, "Lenguje y comunicación", 1, 1, 1, 1, 81, 82, 83))

        lDisciplinas.Add(New Matriz3(698, "Lenguje y comunicación", 2, 0, 0, 1, 81, 82, 83))
        lDisciplinas.Add(New Matriz3(699, "Pensamiento matemático", 3, 1, 1, 1, 81, 82, 83))

        ' Entries sharing a label get the same Categoria value and are told apart by their order
        ' values, here 4 and 5.
        lDisciplinas.Add(New Matriz3(700, "Exploración y compensión del mundo natural y social", 4, 1, 1, 1, 81, 82, 83))
        lDisciplinas.Add(New Matriz3(701, "Exploración y compensión del mundo natural y social", 5, 1, 1, 1, 81, 82, 83))

        lDisciplinas.Add(New Matriz3(702, "Desarrollo personal y para la convivencia", 6, 1, 1, 1, 81, 82, 83))
        lDisciplinas.Add(New Matriz3(703, "Desarrollo personal y para la convivencia", 7, 1, 1, 1, 81, 82, 83))

        CriaMatrizes3(idCurso, lDisciplinas)
    End Sub

    Private Sub CriaCurso2()
        '--2. Criar Primaria
        Dim idCurso As Integer = CriaCurso("Primaria", 41, 519)

        ' Uses Matriz6 because this course spans six year keys, 84 to 89; an entry such as 706
        ' with loads 1, 1, 0, 0, 0, 0 gives a matrix total of 2.
        Dim lDisciplinas As New List(Of Matriz6)
        lDisciplinas.Add(New Matriz6(704, "Lenguje y comunicación", 1, 1, 1, 1, 1, 1, 1, 84, 85, 86, 87, 88, 89))
        lDisciplinas.Add(New Matriz6(498, "Lenguje y comunicación", 2, 1, 1, 1, 1, 1, 1, 84, 85, 86, 87, 88, 89))
        lDisciplinas.Add(New Matriz6(705, "Pensamiento matemático", 3, 1, 1, 1, 1, 1, 1, 84, 85, 86, 87, 88, 89))

        lDisciplinas.Add(New Matriz6(706, "Exploración y compensión del mundo natural y social", 4, 1, 1, 0, 0, 0, 0, 84, 85, 86, 87, 88, 89))
        lDisciplinas.Add(New Matriz6(707, "Exploración y compensión del mundo natural y social", 5, 0, 0, 1, 1, 1, 1, 84, 85, 86, 87, 88, 89))
        lDisciplinas.Add(New Matriz6(708, "Exploración y compensión del mundo natural y social", 6, 0, 0, 1, 0, 0, 0, 84, 85, 86, 87, 88, 89))
        lDisciplinas.Add(New Matriz6(709, "Exploración y compensión del mundo natural y social", 7, 0, 0, 0, 1, 1, 1, 84, 85, 86, 87, 88, 89))
        lDisciplinas.Add(New Matriz6(710, "Exploración y compensión del mundo natural y social", 8, 0, 0, 0, 1, 1, 1, 84, 85, 86, 87, 88, 89))

        lDisciplinas.Add(New Matriz6(711, "Desarrollo personal y para la convivencia", 9, 1, 1, 1, 1, 1, 1, 84, 85, 86, 87, 88, 89))
        lDisciplinas.Add(New Matriz6(712, "Desarrollo personal y para la convivencia", 10, 1, 1, 1, 1, 1, 1, 84, 85, 86, 87, 88, 89))
        lDisciplinas.Add(New Matriz6(713, "Desarrollo personal y para la convivencia", 11, 1, 1, 1, 1, 1, 1, 84, 85, 86, 87, 88, 89))

        CriaMatrizes6(idCurso, lDisciplinas)
    End Sub

    Private Sub CriaCurso3()
        '--3. Criar a Secundária
        Dim idCurso As Integer = CriaCurso("Secundaria", 42, 520)

        ' Same three-year layout as the first course, with year keys 90 to 92; 722 with loads 0,
        ' 1, 1 gets a total of 2.
        Dim lDisciplinas As New List(Of Matriz3)
        lDisciplinas.Add(New Matriz3(714, "Lenguje y comunicación", 1, 1, 1, 1, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(715, "Lenguje y comunicación", 2, 1, 1, 1, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(716, "Pensamiento matemático", 3, 1, 1, 1, 90, 91, 92))


        lDisciplinas.Add(New Matriz3(717, "Exploración y compensión del mundo natural y social", 4, 1, 0, 0, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(718, "Exploración y compensión del mundo natural y social", 5, 0, 1, 0, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(719, "Exploración y compensión del mundo natural y social", 6, 0, 0, 1, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(720, "Exploración y compensión del mundo natural y social", 7, 1, 1, 1, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(721, "Exploración y compensión del mundo natural y social", 8, 1, 0, 0, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(722, "Exploración y compensión del mundo natural y social", 9, 0, 1, 1, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(723, "Exploración y compensión del mundo natural y social", 10, 1, 0, 0, 90, 91, 92))


        lDisciplinas.Add(New Matriz3(724, "Desarrollo personal y para la convivencia", 11, 0, 1, 1, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(725, "Desarrollo personal y para la convivencia", 12, 1, 1, 1, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(726, "Desarrollo personal y para la convivencia", 13, 1, 1, 1, 90, 91, 92))
        lDisciplinas.Add(New Matriz3(727, "Desarrollo personal y para la convivencia", 14, 1, 1, 1, 90, 91, 92))

        CriaMatrizes3(idCurso, lDisciplinas)
    End Sub

    ''' <summary>
    ''' Inserts the course only when no row already has codInterno in Codigo_Interno, then reads
    ''' Pk_Curso back by that code, so a rerun returns the existing key. The name is bound as a
    ''' parameter and stored both as Nome and as DecretoLei. The value 0 is the fallback handed to
    ''' FirstCell for an empty lookup.
    ''' </summary>
    Private Function CriaCurso(curso As String, idNivel As Integer, codInterno As Integer) As Integer
        Dim query As String
        query = "IF NOT EXISTS (SELECT * FROM C_Curso WHERE Codigo_Interno = '" & codInterno & "') " _
            & "INSERT INTO C_Curso (Nome, Abreviatura, Fk_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) " _
            & "VALUES (@curso, '', 1, GETDATE(), @By, GETDATE(), @By, @curso, " & idNivel & ", 1, 2, 0, " & codInterno & ", '', 0, 2000, 0)"
        SQL.X([Shared].BdItem.Basico, query, SQL.Parameter("curso", curso), SQL.Parameter("By", By()))
        Return Data.DataTables.FirstCell(Of Integer)(SQL.Q([Shared].BdItem.Basico, "SELECT " & DALENSINOBASICO.Curso.Columns.Pk_Curso & " FROM " & DALENSINOBASICO.Tables.Curso & " WHERE " & DALENSINOBASICO.Curso.Columns.Codigo_Interno & " = '" & codInterno & "'"), 0)
    End Function

    ''' <summary>
    ''' For each entry, the matrix row takes the sum of the three loads as CargaHorariaTotal. A
    ''' distribution row is then created for year positions 1 to 3 with that year's load and key,
    ''' including loads of 0. Example: 728 with loads 1, 1, 1 and years 81, 82, 83 gives a total of
    ''' 3 and rows (1, 1, 81), (2, 1, 82) and (3, 1, 83).
    ''' </summary>
    Private Sub CriaMatrizes3(idCurso As Integer, lDisciplinas As List(Of Matriz3))
        For Each curr In lDisciplinas
            Dim idMatriz As Integer = CriaMatriz(idCurso, curr.ordem, curr.idDisciplina, curr.componente, curr.carga1 + curr.carga2 + curr.carga3)
            CriaDistribuicaoCurricularSecundario(idMatriz, 1, curr.carga1, curr.idAno1)
            CriaDistribuicaoCurricularSecundario(idMatriz, 2, curr.carga2, curr.idAno2)
            CriaDistribuicaoCurricularSecundario(idMatriz, 3, curr.carga3, curr.idAno3)
        Next
    End Sub

    ''' <summary>
    ''' Same as CriaMatrizes3 but across six year positions; entry 707 with loads 0, 0, 1, 1, 1, 1
    ''' gives a total of 4 and six distribution rows, the first two with load 0.
    ''' </summary>
    Private Sub CriaMatrizes6(idCurso As Integer, lDisciplinas As List(Of Matriz6))
        For Each curr In lDisciplinas
            Dim idMatriz As Integer = CriaMatriz(idCurso, curr.ordem, curr.idDisciplina, curr.componente, curr.carga1 + curr.carga2 + curr.carga3 + curr.carga4 + curr.carga5 + curr.carga6)
            CriaDistribuicaoCurricularSecundario(idMatriz, 1, curr.carga1, curr.idAno1)
            CriaDistribuicaoCurricularSecundario(idMatriz, 2, curr.carga2, curr.idAno2)
            CriaDistribuicaoCurricularSecundario(idMatriz, 3, curr.carga3, curr.idAno3)
            CriaDistribuicaoCurricularSecundario(idMatriz, 4, curr.carga4, curr.idAno4)
            CriaDistribuicaoCurricularSecundario(idMatriz, 5, curr.carga5, curr.idAno5)
            CriaDistribuicaoCurricularSecundario(idMatriz, 6, curr.carga6, curr.idAno6)
        Next
    End Sub

    ''' <summary>
    ''' The insert is skipped when a row with this course, order, discipline and category exists,
    ''' so a rerun adds no new matrix row. The key is read back
    ''' by course, order, discipline and category. Order values are distinct within each course
    ''' list, so within one run this lookup matches that entry alone.
    ''' </summary>
    Private Function CriaMatriz(idCurso As Integer, ordem As Integer, idDisc As Integer, comp As String, carga As Integer) As Integer
        Dim query As String
        ' The component string is bound once as @comp and reused in both the existence check and
        ' the insert, so both compare the same Categoria text.
        query = "IF NOT EXISTS (SELECT * FROM C_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND Ordem = " & ordem & " AND Fk_Disciplina = " & idDisc & " AND Categoria = @comp) " _
            & "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, DisciplinaActiva, MostraDisciplinaNaPauta) " _
            & "VALUES (" & idCurso & ", " & ordem & ", " & idDisc & ", @comp, '', GETDATE(), @By, GETDATE(), @By, 0, " & carga & ", 1, 1)"
        SQL.X(SubsonicProviderHelpers.Basico, query, SQL.Parameter("comp", comp), SQL.Parameter("By", By()))

        query = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND Ordem = " & ordem & " AND Fk_Disciplina = " & idDisc & " AND Categoria = @comp"
        ' The value 0 is the fallback handed to FirstCell when the lookup returns nothing.
        Return Data.DataTables.FirstCell(Of Integer)(SQL.Q(SubsonicProviderHelpers.Basico, query, SQL.Parameter("comp", comp)), 0)
    End Function

    ''' <summary>
    ''' Inserts one year's hour load for a matrix unless a row with the same matrix, year and order
    ''' exists. Here Ordem is the year position from 1 to 6 passed by CriaMatrizes3 or
    ''' CriaMatrizes6.
    ''' </summary>
    Private Sub CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular As Integer, Ordem As Integer, CargaHoraria As Double, Fk_Ano As Integer)
        Dim query As String
        ' CargaHoraria is a Double turned into text inside the SQL. Replacing a comma with a dot
        ' keeps the decimal literal valid where the current culture writes 1.5 as 1,5. The loads
        ' passed here are whole numbers, so a load of 1 stays as 1.
        query = "IF NOT EXISTS (SELECT * FROM C_DistribuicaoCurricular WHERE FK_MatrizCurricular = " & FK_MatrizCurricular & " AND FK_Ano = " & Fk_Ano & " AND Ordem = " & Ordem & ") " _
            & "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) " _
            & "VALUES (" & FK_MatrizCurricular & ", 1, " & Fk_Ano & ", " & Ordem & ", 2, GETDATE(), @By, GETDATE(), @By, " & Replace(CargaHoraria, ",", ".") & ")"
        SQL.X(SubsonicProviderHelpers.Basico, query, SQL.Parameter("By", By()))
    End Sub

    ''' <summary>
    ''' Version label for this step, one above the timetable backfill step's 2012.210.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.211"
    End Function

    ''' <summary>
    ''' One entry of a three-year course list: the discipline key, the component label stored as
    ''' Categoria, the matrix order, and a load and year key for each of three year positions, all
    ''' read by CriaMatrizes3.
    ''' </summary>
    Private Class Matriz3

        Public Property idDisciplina As Integer
        Public Property componente As String
        Public Property ordem As Integer
        Public Property carga1 As Integer
        Public Property carga2 As Integer
        Public Property carga3 As Integer
        Public Property idAno1 As Integer
        Public Property idAno2 As Integer
        Public Property idAno3 As Integer

        Public Sub New(idDisciplina As Integer,
                       componente As String,
                       ordem As Integer,
                       carga1 As Integer,
                       carga2 As Integer,
                       carga3 As Integer,
                       idAno1 As Integer,
                       idAno2 As Integer,
                       idAno3 As Integer)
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
    ''' Six-year counterpart of Matriz3, read by CriaMatrizes6, where position n pairs carga n with
    ''' idAno n.
    ''' </summary>
    Private Class Matriz6

        Public Property idDisciplina As Integer
        Public Property componente As String
        Public Property ordem As Integer
        Public Property carga1 As Integer
        Public Property carga2 As Integer
        Public Property carga3 As Integer
        Public Property carga4 As Integer
        Public Property carga5 As Integer
        Public Property carga6 As Integer
        Public Property idAno1 As Integer
        Public Property idAno2 As Integer
        Public Property idAno3 As Integer
        Public Property idAno4 As Integer
        Public Property idAno5 As Integer
        Public Property idAno6 As Integer

        Public Sub New(idDisciplina As Integer,
                       componente As String,
                       ordem As Integer,
                       carga1 As Integer,
                       carga2 As Integer,
                       carga3 As Integer,
                       carga4 As Integer,
                       carga5 As Integer,
                       carga6 As Integer,
                       idAno1 As Integer,
                       idAno2 As Integer,
                       idAno3 As Integer,
                       idAno4 As Integer,
                       idAno5 As Integer,
                       idAno6 As Integer)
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
End Class
End Namespace
