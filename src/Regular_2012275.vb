Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Upgrade step 2012.275 adds two subjects, three basic-education curricula and four secondary
''' courses, each block behind its own guard.
''' </summary>
Friend Class Regular_2012275
  Inherits RegularHelper
  Implements IUpdateBD

  ''' <summary>
  ''' This step targets BdItem.Inovar. The option-group lookups in ChildRun still read
  ''' BdItem.InovarComum.
  ''' </summary>
  Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.Inovar
    End Get
  End Property

  ''' <summary>
  ''' The getter calls the DateTime constructor with no kind, so the returned value has
  ''' DateTimeKind.Unspecified. Each read builds a new DateTime, but every read gives the same
  ''' instant.
  ''' </summary>
  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      ' This is a constant, so the value reported never depends on when the step runs.
      Return New DateTime(2017, 7, 11, 17, 24, 0)
    End Get
  End Property

#Region "Método que corre o UPDATE"

  ''' <summary>
  ''' Run only forwards pkEscola to MotherRun from RegularHelper.
  ''' </summary>
  Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
    ' pkEscola reaches MotherRun unchanged. ChildRun never reads its own pkEscola argument, so the
    ' subjects, curricula, matrices, distributions and option rows it writes are the same
    ' whichever school key is passed in.
    MotherRun(pkEscola)
  End Sub

#End Region

#Region "Métodos Overridable"

  ''' <summary>
  ''' This method adds subjects 1005 and 1006, then curricula 610, 611 and 612, then secondary
  ''' courses 613 to 616. Each curriculum and course block writes its rows only when its guard
  ''' passes.
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)

    'Criação de novas disciplinas
    CriaDisciplina(1005, "Educação Artística e Educação Física", "Ed. Art. Edu. Física", "E.A.E.F.", 1, True)
    ' Both new subjects must be created before the curricula below. Cycle 1 refers to 1005, and
    ' every curriculum and all four courses refer to 1006.
    CriaDisciplina(1006, "Cidadania e Desenvolvimento", "Cid. Desenvol.", "C.D.", 1, True)

    'Criação dos currículos

    'Ensino Básico

    'Ciclo 1
    If (CriaCurriculoOficial("1º Ciclo Ensino Básico", "Despacho 5908/2017", 2, 5, 610, False, 2015, 0)) Then
      ' These rows are written only when CriaCurriculoOficial returns True. The first argument
      ' must repeat the curriculum code 610 passed above. The array holds one entry per year, four
      ' here. The weekly total is 24.5 in years 1 and 2 and 26.5 in years 3 and 4, once subject 13
      ' adds its 2.
      CriaMatrizEDistribuicaoCurricular(610, 168, 0, "", "", 0, {7, 7, 7, 7}, 0)
      ' Subject 13 has no hours in years 1 and 2 and 2 hours in years 3 and 4. The 22 in the third
      ' argument is the only nonzero value in that position in this curriculum.
      CriaMatrizEDistribuicaoCurricular(610, 13, 22, "", "", 0, {0, 0, 2, 2}, 0)
      ' Subject 5 matches subject 168 at 7 hours in each year. These two rows alone give 14 of the
      ' 24.5 weekly hours in years 1 and 2.
      CriaMatrizEDistribuicaoCurricular(610, 5, 0, "", "", 0, {7, 7, 7, 7}, 0)
      ' Subject 6 adds 3 a year. With 168, 13 and 5, the running total is 17 in years 1 and 2 and
      ' 19 in years 3 and 4, where subject 13 adds its 2.
      CriaMatrizEDistribuicaoCurricular(610, 6, 0, "", "", 0, {3, 3, 3, 3}, 0)
      ' Subject 1005 is the subject created by the first CriaDisciplina call in ChildRun. Its 5 a
      ' year bring the running total to 22 in years 1 and 2 and 24 in years 3 and 4.
      CriaMatrizEDistribuicaoCurricular(610, 1005, 0, "", "", 0, {5, 5, 5, 5}, 0)
      ' This is 1.5 a week in each of four years, 6 in total, so the hours are not limited to
      ' whole numbers.
      CriaMatrizEDistribuicaoCurricular(610, 381, 0, "", "", 0, {1.5, 1.5, 1.5, 1.5}, 0)
      ' Subject 12 adds 1 a year after the 1.5 of subject 381. So 22 + 1.5 + 1 gives the 24.5 for
      ' years 1 and 2, and 24 + 1.5 + 1 gives the 26.5 for years 3 and 4. Subject 12 has zero
      ' hours in curricula 611 and 612, so this is the only curriculum where it carries a load.
      CriaMatrizEDistribuicaoCurricular(610, 12, 0, "", "", 0, {1, 1, 1, 1}, 0)
      ' Subject 1006 is in the matrix with 0 hours in every year. Curricula 611 and 612 list it
      ' the same way.
      CriaMatrizEDistribuicaoCurricular(610, 1006, 0, "", "", 0, {0, 0, 0, 0}, 0)
    End If

    'Ciclo 2
    If (CriaCurriculoOficial("2º Ciclo Ensino Básico", "Despacho 5908/2017", 3, 1, 611, False, 1, 0)) Then
      ' There are two entries, one per year of this cycle. The 6.0-style literals make ToList
      ' return List(Of Double); plain 6 would give List(Of Integer). The weekly total is 35 in
      ' both years.
      CriaMatrizEDistribuicaoCurricular(611, 168, 0, "", "", 0, {6.0, 6.0}.ToList(), 0)
      ' As in curriculum 610, subject 13 is the row given 22 as its third argument. Here it
      ' carries 3 hours in both years instead of starting at zero, which makes 9 with subject 168.
      CriaMatrizEDistribuicaoCurricular(611, 13, 22, "", "", 0, {3.0, 3.0}.ToList(), 0)
      ' Subject 36 appears only in this curriculum of the three. Its 3 a year bring the running
      ' total to 12.
      CriaMatrizEDistribuicaoCurricular(611, 36, 0, "", "", 0, {3.0, 3.0}.ToList(), 0)
      ' As in 610, subject 1006 is listed with no hours. The 0.0 literals keep this list the same
      ' Double type as its neighbours, so the row goes through the same call form as the rest of
      ' the block.
      CriaMatrizEDistribuicaoCurricular(611, 1006, 0, "", "", 0, {0.0, 0.0}.ToList(), 0)
      ' Subject 5 takes 6 a year, the same as subject 168. The running total reaches 18 per year
      ' after this row.
      CriaMatrizEDistribuicaoCurricular(611, 5, 0, "", "", 0, {6.0, 6.0}.ToList(), 0)
      ' Subject 31 adds 3, so the running total is 21.
      CriaMatrizEDistribuicaoCurricular(611, 31, 0, "", "", 0, {3.0, 3.0}.ToList(), 0)
      ' Subjects 33 and 34 take 2 each. The running total is 23 after this row and 25 after the
      ' next.
      CriaMatrizEDistribuicaoCurricular(611, 33, 0, "", "", 0, {2.0, 2.0}.ToList(), 0)
      CriaMatrizEDistribuicaoCurricular(611, 34, 0, "", "", 0, {2.0, 2.0}.ToList(), 0)
      ' Subject 19 adds 2, so the running total is 27.
      CriaMatrizEDistribuicaoCurricular(611, 19, 0, "", "", 0, {2.0, 2.0}.ToList(), 0)
      ' Zero hours in both years, like 1006 and 12 in this block: the subject is listed without a
      ' weekly load.
      CriaMatrizEDistribuicaoCurricular(611, 71, 0, "", "", 0, {0.0, 0.0}.ToList(), 0)
      ' Subject 20 adds 3 after the zero-hour subject 71, so the running total is 30.
      CriaMatrizEDistribuicaoCurricular(611, 20, 0, "", "", 0, {3.0, 3.0}.ToList(), 0)
      CriaMatrizEDistribuicaoCurricular(611, 12, 0, "", "", 0, {0.0, 0.0}.ToList(), 0)
      ' Subject 381 closes the list at 5 a year, where it had 1.5 in curriculum 610. With subject
      ' 12 adding nothing, 30 + 0 + 5 gives the 35 stated for both years.
      CriaMatrizEDistribuicaoCurricular(611, 381, 0, "", "", 0, {5.0, 5.0}.ToList(), 0)
    End If

    'Ciclo 3
    If (CriaCurriculoOficial("3º Ciclo Ensino Básico", "Despacho 5908/2017", 4, 1, 612, False, 1, 0)) Then
      ' There are three entries, one per year. The weekly totals are 30, 31 and 30, and any change
      ' to a row moves them.
      CriaMatrizEDistribuicaoCurricular(612, 168, 0, "", "", 0, {5.0, 5.0, 5.0}.ToList(), 0)
      ' The hours differ by year here (3, 2, 3), unlike most rows in this cycle.
      CriaMatrizEDistribuicaoCurricular(612, 13, 22, "", "", 0, {3.0, 2.0, 3.0}.ToList(), 0)
      ' Subjects 14, 15 and 16 have zero hours in every year and 24 in the third argument, while
      ' subject 13 above has 22.
      CriaMatrizEDistribuicaoCurricular(612, 14, 24, "", "", 0, {0.0, 0.0, 0.0}.ToList(), 0)
      ' Subject 15 repeats the pattern of subject 14: 24 as the third argument and no hours.
      ' Subjects 14, 15 and 16 therefore add nothing to the yearly totals of 30, 31 and 30.
      CriaMatrizEDistribuicaoCurricular(612, 15, 24, "", "", 0, {0.0, 0.0, 0.0}.ToList(), 0)
      CriaMatrizEDistribuicaoCurricular(612, 16, 24, "", "", 0, {0.0, 0.0, 0.0}.ToList(), 0)
      ' Subject 29 runs 2, 3, 2. From year 1 to year 2, subject 13 falls by 1 while subjects 29
      ' and 30 each rise by 1, so the total moves from 30 to 31.
      CriaMatrizEDistribuicaoCurricular(612, 29, 0, "", "", 0, {2.0, 3.0, 2.0}.ToList(), 0)
      ' Subject 30 stays at 3 in year 3. From year 2 to year 3, subject 13 rises by 1, subject 29
      ' falls by 1, subject 33 rises by 1 and subject 71 falls by 2, so the total returns from 31
      ' to 30.
      CriaMatrizEDistribuicaoCurricular(612, 30, 0, "", "", 0, {2.0, 3.0, 3.0}.ToList(), 0)
      ' Subject 1006 again has zeros, now three of them, matching the three-year length of every
      ' list in this block.
      CriaMatrizEDistribuicaoCurricular(612, 1006, 0, "", "", 0, {0.0, 0.0, 0.0}.ToList(), 0)
      ' Subject 5 holds 5 each year, the same as subject 168. Together these two give 10 of each
      ' yearly total.
      CriaMatrizEDistribuicaoCurricular(612, 5, 0, "", "", 0, {5.0, 5.0, 5.0}.ToList(), 0)
      CriaMatrizEDistribuicaoCurricular(612, 31, 0, "", "", 0, {3.0, 3.0, 3.0}.ToList(), 0)
      CriaMatrizEDistribuicaoCurricular(612, 32, 0, "", "", 0, {3.0, 3.0, 3.0}.ToList(), 0)
      ' Subject 33 is the only row in this block shaped 2, 2, 3, rising only in the final year.
      CriaMatrizEDistribuicaoCurricular(612, 33, 0, "", "", 0, {2.0, 2.0, 3.0}.ToList(), 0)
      ' Subject 71 drops to 0 in the last year of this cycle.
      CriaMatrizEDistribuicaoCurricular(612, 71, 0, "", "", 0, {2.0, 2.0, 0.0}.ToList(), 0)
      ' Subject 20 holds 3 a year, the same weekly load it had in both years of curriculum 611.
      CriaMatrizEDistribuicaoCurricular(612, 20, 0, "", "", 0, {3.0, 3.0, 3.0}.ToList(), 0)
      ' Subject 12 closes this block with zeros, as it does in 611. Only curriculum 610 gives it
      ' hours, 1 a year.
      CriaMatrizEDistribuicaoCurricular(612, 12, 0, "", "", 0, {0.0, 0.0, 0.0}.ToList(), 0)
    End If

    ' Group keys are read from BdItem.InovarComum, while the type keys below come from
    ' BdItem.Inovar, so each query must keep its own BdItem. The match on Designacao is an
    ' equality, so "Língua Estrangeira I" does not also match "II" or "III".
    Dim sqlFormat = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"
    ' The three group keys tag the three blocks of subjects 13, 14, 15, 16 and 857 in every
    ' course. The same subject code gets one matrix row per group.
    Dim pkGrupoOpcaoDisciplinarLE1 = SQL.Q(BdItem.InovarComum, String.Format(sqlFormat, "Língua Estrangeira I"), SQL.EmptyParam).FirstCell(Of Integer)(0)
    ' This key tags the second group of five grouped rows in each course. In the Geral rows these
    ' are order numbers 8 to 12 in course 613 and 7 to 10 in courses 614, 615 and 616, where two
    ' rows share 10.
    Dim pkGrupoOpcaoDisciplinarLE2 = SQL.Q(BdItem.InovarComum, String.Format(sqlFormat, "Língua Estrangeira II"), SQL.EmptyParam).FirstCell(Of Integer)(0)
    ' This key tags the third group: Geral order numbers 13 to 17 in course 613 and 11 to 14 in
    ' the other three courses. Every course also uses it on at least one set of "Específica"
    ' copies further down.
    Dim pkGrupoOpcaoDisciplinarLE3 = SQL.Q(BdItem.InovarComum, String.Format(sqlFormat, "Língua Estrangeira III"), SQL.EmptyParam).FirstCell(Of Integer)(0)

    ' Each designation below must match the stored text as written, accents included or left out
    ' exactly as here, so far as the database collation compares them.
    sqlFormat = "SELECT Pk_TipoDisciplina FROM C_TipoDisciplinaSecundario WHERE Designacao = '{0}'"
    ' These keys are looked up once, before any course block, so all four courses share them. The
    ' lookups run even when every course already exists.
    Dim pkTipoDisciplinaGO = SQL.Q(BdItem.Inovar, String.Format(sqlFormat, "Geral Obrigatoria"), SQL.EmptyParam).FirstCell(Of Integer)(0)
    ' Each course uses the LE key for fifteen matrices: its twelve grouped Geral rows for subjects
    ' 13 to 16 and its three Geral copies of subject 857. All fifteen are distributed at 4, 4, 0,
    ' and one LE option row per course sets the limits over all of them.
    Dim pkTipoDisciplinaLE = SQL.Q(BdItem.Inovar, String.Format(sqlFormat, "Geral Língua Estrangeira"), SQL.EmptyParam).FirstCell(Of Integer)(0)
    ' Each course has exactly one EO matrix: subject 202 in courses 613 and 614, subject 208 in
    ' 615 and subject 214 in 616. Each is distributed with True at 6, 6, 6.
    Dim pkTipoDisciplinaEO = SQL.Q(BdItem.Inovar, String.Format(sqlFormat, "Especifica Obrigatoria"), SQL.EmptyParam).FirstCell(Of Integer)(0)
    ' Every EB distribution carries True and 6, 6, 0. Courses 613, 614 and 616 have three EB
    ' matrices each. Course 615 has 19, counting its twelve grouped "Específica" copies, its three
    ' 857 copies and subjects 205, 209, 210 and 211. The EB option row still sets exactly 2 in
    ' years 10 and 11 in each course.
    Dim pkTipoDisciplinaEB = SQL.Q(BdItem.Inovar, String.Format(sqlFormat, "Especifica B"), SQL.EmptyParam).FirstCell(Of Integer)(0)
    ' EC matrices are distributed only in year 12, at 0, 0, 4. Course 613 has 4, course 614 has 3,
    ' course 616 has 3 and course 615 has 21, because 615 makes its second grouped "Específica"
    ' set and several ungrouped subjects EC.
    Dim pkTipoDisciplinaEC = SQL.Q(BdItem.Inovar, String.Format(sqlFormat, "Especifica C"), SQL.EmptyParam).FirstCell(Of Integer)(0)
    ' EC and ED are both needed in every course, because each course's option rows point from one
    ' to the other.
    Dim pkTipoDisciplinaED = SQL.Q(BdItem.Inovar, String.Format(sqlFormat, "Especifica D"), SQL.EmptyParam).FirstCell(Of Integer)(0)
    ' OR is used only by the last two matrices of each course: subject 12, created with 6 as its
    ' fifth argument, and subject 1006, created with 3.
    Dim pkTipoDisciplinaOR = SQL.Q(BdItem.Inovar, String.Format(sqlFormat, "Orientacao Religiosa"), SQL.EmptyParam).FirstCell(Of Integer)(0)

    ' The course, its matrices, distributions and option rows are built only when course code 613
    ' is not found. The same code is passed to CriaCursoSecundario on the next line, and the two
    ' must stay equal.
    If Not VerificaSeCursoExiste(613) Then
      ' pkCurso is the key returned for the new course. Every matrix row and every option row
      ' below is attached to it.
      Dim pkCurso = CriaCursoSecundario("Curso Científico-Humanístico de Ciências e Tecnologias", "Despacho 5908/2017", 613)

      ' CriaMatrizSecundario returns the matrix key that CriaDistribuicaoSec needs further down,
      ' so each matrix must be created before its distribution. The third argument runs 1, 2, 3
      ' and onward through this block.
      Dim pkMatrizGeral1 = CriaMatrizSecundario(pkCurso, 168, 1, "Geral", 12, 0)
      ' Geral1 and Geral2 use 12 as their fifth argument in all four courses, and they are the
      ' only GO rows distributed with True. In this course, ED at order 19 uses 8, while the other
      ' three courses give their ED matrix 12.
      Dim pkMatrizGeral2 = CriaMatrizSecundario(pkCurso, 379, 2, "Geral", 12, 0)

      ' Each foreign-language group repeats subjects 13, 14, 15, 16 and 857 with the group key as
      ' the last argument. Rows with 0 there belong to no group.
      Dim pkMatrizMatematicaA1 = CriaMatrizSecundario(pkCurso, 13, 3, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      ' In this course the order numbers in the LE1 group rise with the subject codes: 13 at 3, 14
      ' at 4, 15 at 5, 16 at 6 and 857 at 7. Every row has a distinct number from 1 to 54.
      Dim pkMatrizFisicoQuimica1 = CriaMatrizSecundario(pkCurso, 14, 4, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizBiologia1 = CriaMatrizSecundario(pkCurso, 15, 5, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizGeologia1 = CriaMatrizSecundario(pkCurso, 16, 6, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      ' Subject 857 is created in each group alongside 13 to 16. Its distribution is made later,
      ' in the EdMulti section at the end of the distributions.
      Dim pkMatrizEdMulti1 = CriaMatrizSecundario(pkCurso, 857, 7, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)

      ' The LE2 rows repeat the same five subject codes at order numbers 8 to 12. Only the group
      ' key and the order number differ from the LE1 rows.
      Dim pkMatrizMatematicaA2 = CriaMatrizSecundario(pkCurso, 13, 8, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizFisicoQuimica2 = CriaMatrizSecundario(pkCurso, 14, 9, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizBiologia2 = CriaMatrizSecundario(pkCurso, 15, 10, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizGeologia2 = CriaMatrizSecundario(pkCurso, 16, 11, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEdMulti2 = CriaMatrizSecundario(pkCurso, 857, 12, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)

      ' LE3 takes order numbers 13 to 17, so the fifteen grouped Geral rows fill numbers 3 to 17
      ' without a gap.
      Dim pkMatrizMatematicaA3 = CriaMatrizSecundario(pkCurso, 13, 13, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizFisicoQuimica3 = CriaMatrizSecundario(pkCurso, 14, 14, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizBiologia3 = CriaMatrizSecundario(pkCurso, 15, 15, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizGeologia3 = CriaMatrizSecundario(pkCurso, 16, 16, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizEdMulti3 = CriaMatrizSecundario(pkCurso, 857, 17, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)

      ' TIC and ED follow the grouped rows with group 0, and both are distributed as GO. With
      ' Geral1 and Geral2 they make the four GO matrices in each course.
      Dim pkMatrizTIC = CriaMatrizSecundario(pkCurso, 185, 18, "Geral", 8, 0)
      ' ED, subject 20, is the only GO matrix with a value in all three years (4, 4, 4).
      Dim pkMatrizED = CriaMatrizSecundario(pkCurso, 20, 19, "Geral", 8, 0)

      ' Subject 202 opens the "Específica" rows with the largest fifth argument in this course,
      ' 18, and it is the course's single EO matrix.
      Dim pkMatrizPsicologia = CriaMatrizSecundario(pkCurso, 202, 20, "Específica", 18, 0)
      ' Subjects 186, 203 and 189 at orders 21 to 23 are this course's three EB matrices. Each is
      ' distributed with True at 6, 6, 0.
      Dim pkMatrizDesenho = CriaMatrizSecundario(pkCurso, 186, 21, "Específica", 14, 0)
      Dim pkMatrizGeometria = CriaMatrizSecundario(pkCurso, 203, 22, "Específica", 14, 0)
      Dim pkMatrizEconomia = CriaMatrizSecundario(pkCurso, 189, 23, "Específica", 12, 0)
      ' Subjects 187, 190, 191 and 188 at orders 24 to 27, each with fifth argument 7, are this
      ' course's four EC matrices.
      Dim pkMatrizMatematica = CriaMatrizSecundario(pkCurso, 187, 24, "Específica", 7, 0)
      Dim pkMatrizGeografia = CriaMatrizSecundario(pkCurso, 190, 25, "Específica", 7, 0)
      Dim pkMatrizFQ = CriaMatrizSecundario(pkCurso, 191, 26, "Específica", 7, 0)
      Dim pkMatrizBG = CriaMatrizSecundario(pkCurso, 188, 27, "Específica", 7, 0)
      ' Orders 28 to 36 hold nine ungrouped subjects, 192 to 200, each with fifth argument 6 and
      ' each distributed as ED below.
      Dim pkMatrizBEG = CriaMatrizSecundario(pkCurso, 192, 28, "Específica", 6, 0)
      Dim pkMatrizCNN = CriaMatrizSecundario(pkCurso, 193, 29, "Específica", 6, 0)
      Dim pkMatrizCOD = CriaMatrizSecundario(pkCurso, 194, 30, "Específica", 6, 0)
      Dim pkMatrizCSV = CriaMatrizSecundario(pkCurso, 195, 31, "Específica", 6, 0)
      Dim pkMatrizEMC = CriaMatrizSecundario(pkCurso, 196, 32, "Específica", 6, 0)
      ' Subject 197 is an ED option here, but course 614 creates the same code 197 as an EC
      ' matrix. The type is set per course by the distribution, not by the subject code.
      Dim pkMatrizEMM = CriaMatrizSecundario(pkCurso, 197, 33, "Específica", 6, 0)
      Dim pkMatrizFS = CriaMatrizSecundario(pkCurso, 198, 34, "Específica", 6, 0)
      Dim pkMatrizFI = CriaMatrizSecundario(pkCurso, 199, 35, "Específica", 6, 0)
      Dim pkMatrizGeologia = CriaMatrizSecundario(pkCurso, 200, 36, "Específica", 6, 0)
      ' The same five subjects appear again as "Específica" rows, once per group. A subject code
      ' such as 13 therefore has six matrices in this course, three "Geral" and three
      ' "Específica".
      Dim pkMatrizMatematicaA4 = CriaMatrizSecundario(pkCurso, 13, 37, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      ' The "Específica" copies for the three groups take orders 37 to 51, and all fifteen are
      ' distributed as ED.
      Dim pkMatrizFisicoQuimica4 = CriaMatrizSecundario(pkCurso, 14, 38, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizBiologia4 = CriaMatrizSecundario(pkCurso, 15, 39, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizGeologia4 = CriaMatrizSecundario(pkCurso, 16, 40, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizEdMulti4 = CriaMatrizSecundario(pkCurso, 857, 41, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizMatematicaA5 = CriaMatrizSecundario(pkCurso, 13, 42, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizFisicoQuimica5 = CriaMatrizSecundario(pkCurso, 14, 43, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizBiologia5 = CriaMatrizSecundario(pkCurso, 15, 44, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizGeologia5 = CriaMatrizSecundario(pkCurso, 16, 45, "Específica", 5, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEdMulti5 = CriaMatrizSecundario(pkCurso, 857, 46, "Específica", 5, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizMatematicaA6 = CriaMatrizSecundario(pkCurso, 13, 47, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizFisicoQuimica6 = CriaMatrizSecundario(pkCurso, 14, 48, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizBiologia6 = CriaMatrizSecundario(pkCurso, 15, 49, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizGeologia6 = CriaMatrizSecundario(pkCurso, 16, 50, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizEdMulti6 = CriaMatrizSecundario(pkCurso, 857, 51, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      ' Subjects 201 and 12 sit outside the groups (0 as the last argument). Below, 201 becomes ED
      ' and 12 becomes OR.
      Dim pkMatrizOBO = CriaMatrizSecundario(pkCurso, 201, 52, "Específica", 6, 0)
      ' Subject 12 at order 53 is distributed as OR at 2, 2, 2, next to subject 1006 at order 54.
      Dim pkMatrizEFS = CriaMatrizSecundario(pkCurso, 12, 53, "Específica", 6, 0)
      ' Subject 1006 is one of the two created at the top of ChildRun, so that call must stay
      ' before this block.
      Dim pkMatrizOR = CriaMatrizSecundario(pkCurso, 1006, 54, "Específica", 3, 0)

      'Distribuição curricular

      CriaDistribuicaoSec(pkMatrizGeral1, True, pkTipoDisciplinaGO, 4, 4, 5)
      ' Geral1 and Geral2 both give 4, 4 and 5, one value per year.
      CriaDistribuicaoSec(pkMatrizGeral2, True, pkTipoDisciplinaGO, 4, 4, 5)

      ' Every LE distribution is 4, 4, 0, which matches the LE option row allowing nothing in year
      ' 12.
      CriaDistribuicaoSec(pkMatrizMatematicaA1, False, pkTipoDisciplinaLE, 4, 4, 0)
      ' Each of the twelve grouped Geral distributions passes False and the LE key. The three 857
      ' copies get the same values near the end of the block.
      CriaDistribuicaoSec(pkMatrizFisicoQuimica1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia1, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' The LE2 copies use the same values as LE1. One LE option row per course governs all
      ' fifteen LE matrices, so adding a group here changes how many matrices that row's 1..1
      ' applies to.
      CriaDistribuicaoSec(pkMatrizMatematicaA2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia2, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' The LE3 copies close the twelve grouped LE distributions. Their 857 sibling is distributed
      ' after the OR rows.
      CriaDistribuicaoSec(pkMatrizMatematicaA3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia3, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' TIC stops after year 11, with 0 as its last value, while ED runs all three years at 4.
      CriaDistribuicaoSec(pkMatrizTIC, False, pkTipoDisciplinaGO, 4, 4, 0)
      ' The GO option row sets 3..3 in years 10 and 11 and 2..2 in year 12 over four matrices:
      ' Geral1 and Geral2 at 4, 4, 5, TIC at 4, 4, 0 and ED at 4, 4, 4. In year 12 only three of
      ' the four have a nonzero value.
      CriaDistribuicaoSec(pkMatrizED, False, pkTipoDisciplinaGO, 4, 4, 4)

      ' True is passed for Geral1, Geral2, the EO row and the EB rows. Every other distribution in
      ' this course passes False.
      CriaDistribuicaoSec(pkMatrizPsicologia, True, pkTipoDisciplinaEO, 6, 6, 6)
      ' There are three EB matrices here, and the EB option row sets exactly 2 in years 10 and 11.
      ' With 6, 6, 0 on each, no EB subject has a value in year 12, where the EB row is 0..0.
      CriaDistribuicaoSec(pkMatrizDesenho, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizGeometria, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizEconomia, True, pkTipoDisciplinaEB, 6, 6, 0)

      ' The EC and ED distributions all have 0, 0, 4, so these subjects carry a value only in year
      ' 12, the only year where the EC and ED option rows allow more than zero.
      CriaDistribuicaoSec(pkMatrizMatematica, False, pkTipoDisciplinaEC, 0, 0, 4)
      ' There are four EC matrices here at 0, 0, 4. In year 12 the EC option row allows 1 to 2 of
      ' them.
      CriaDistribuicaoSec(pkMatrizGeografia, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFQ, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBG, False, pkTipoDisciplinaEC, 0, 0, 4)

      ' The ED list starts here: nine ungrouped subjects, then twelve grouped copies, then subject
      ' 201, then three 857 copies. That makes 25 ED matrices in this course.
      CriaDistribuicaoSec(pkMatrizBEG, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCNN, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCOD, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCSV, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEMC, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEMM, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFS, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFI, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia, False, pkTipoDisciplinaED, 0, 0, 4)

      ' These are the LE1 "Específica" copies at orders 37 to 40, distributed as ED. Each still
      ' carries the LE1 group key from its matrix.
      CriaDistribuicaoSec(pkMatrizMatematicaA4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia4, False, pkTipoDisciplinaED, 0, 0, 4)

      ' The LE2 copies keep 0, 0, 4, the same as every other grouped ED row in this course.
      CriaDistribuicaoSec(pkMatrizMatematicaA5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia5, False, pkTipoDisciplinaED, 0, 0, 4)

      ' The LE3 copies close the grouped ED distributions.
      CriaDistribuicaoSec(pkMatrizMatematicaA6, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica6, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia6, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia6, False, pkTipoDisciplinaED, 0, 0, 4)

      ' Subject 201 is distributed as ED here and in courses 614 and 616, but as EC in course 615.
      CriaDistribuicaoSec(pkMatrizOBO, False, pkTipoDisciplinaED, 0, 0, 4)

      ' The OR type holds subject 12 at 2 per year and subject 1006 at 1 per year.
      CriaDistribuicaoSec(pkMatrizEFS, False, pkTipoDisciplinaOR, 2, 2, 2)
      ' Across all four courses, this row for subject 1006 is the only distribution whose values
      ' are 1.
      CriaDistribuicaoSec(pkMatrizOR, False, pkTipoDisciplinaOR, 1, 1, 1)

      ' The EdMulti rows for subject 857 are distributed here, after the rest, with the same
      ' values as the other subjects of their group: 4, 4, 0 as LE and 0, 0, 4 as ED below.
      CriaDistribuicaoSec(pkMatrizEdMulti1, False, pkTipoDisciplinaLE, 4, 4, 0)
      ' EdMulti2 and EdMulti3 complete the LE copies of subject 857, one per language group, so
      ' each group's LE set has five matrices.
      CriaDistribuicaoSec(pkMatrizEdMulti2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizEdMulti3, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' EdMulti4 to EdMulti6 are the "Específica" 857 copies, one per group, distributed as ED
      ' here. Counting these, every matrix created in this block has exactly one
      ' CriaDistribuicaoSec call, 54 in all.
      CriaDistribuicaoSec(pkMatrizEdMulti4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEdMulti5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEdMulti6, False, pkTipoDisciplinaED, 0, 0, 4)

      ' Each row sets a minimum and a maximum for one subject type in this course, for years 10,
      ' 11 and 12 in that order. When the two are equal, the count is exact. For example, GO is
      ' 3..3 in years 10 and 11 and 2..2 in year 12.
      Dim sql3 As String = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaGO & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' LE is 1..1 in years 10 and 11 and 0..0 in year 12. This agrees with every LE distribution
      ' above, which is 4, 4, 0.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaLE & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' EO is 1..1 in all three years, and the single EO distribution above is 6, 6, 6.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEO & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' EB is 2..2 in years 10 and 11 and 0..0 in year 12. The EB distributions above are each 6,
      ' 6, 0.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' This row and the next point at each other through Fk_TipoDisciplinaConjunto: EC names ED
      ' and ED names EC. In year 12, EC allows 1 to 2 and ED allows 0 to 1, so edit the two rows
      ' as a pair.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEC & "," & pkTipoDisciplinaED & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' ED is zero for years 10 and 11. This matches the ED distributions above, which are all 0,
      ' 0, 4.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaED & "," & pkTipoDisciplinaEC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' OR is 0..1 every year. Both OR subjects, 12 and 1006, therefore stay optional, with at
      ' most one per year.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaOR & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' All six INSERTs are sent in one call as a single batch separated by "; ". Any row appended
      ' must keep that separator. The batch sits inside the course guard, so it runs right after
      ' the course and its matrices are created.
      SQL.Q(BdItem.Inovar, sql3, SQL.EmptyParam)

    End If

    ' This block follows the same layout as course 613, under course code 614. Its option rows at
    ' the end match 613's except for pkCurso.
    If Not VerificaSeCursoExiste(614) Then
      ' The code 614 in the guard and in this call must stay equal. If VerificaSeCursoExiste
      ' reports a course as soon as CriaCursoSecundario has stored it, a run that stops partway
      ' through this block leaves the remaining rows unwritten on later runs.
      Dim pkCurso = CriaCursoSecundario("Curso Científico-Humanístico de Ciências Socioeconómicas", "Despacho 5908/2017", 614)

      ' Geral1 and Geral2 repeat course 613's rows: subjects 168 and 379 at orders 1 and 2 with
      ' fifth argument 12.
      Dim pkMatrizGeral1 = CriaMatrizSecundario(pkCurso, 168, 1, "Geral", 12, 0)
      Dim pkMatrizGeral2 = CriaMatrizSecundario(pkCurso, 379, 2, "Geral", 12, 0)

      Dim pkMatrizMatematicaA1 = CriaMatrizSecundario(pkCurso, 13, 3, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizFisicoQuimica1 = CriaMatrizSecundario(pkCurso, 14, 4, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizBiologia1 = CriaMatrizSecundario(pkCurso, 15, 5, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizGeologia1 = CriaMatrizSecundario(pkCurso, 16, 6, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      ' In this course the 857 row takes order 6, the same number as the subject 16 row before it.
      ' Each later group does the same at 10, 14, 34, 38 and 42, so the orders run to 45 over 51
      ' matrices.
      Dim pkMatrizEdMulti1 = CriaMatrizSecundario(pkCurso, 857, 6, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)

      ' The LE2 group here runs from order 7 to 10, one lower at the start than in course 613.
      Dim pkMatrizMatematicaA2 = CriaMatrizSecundario(pkCurso, 13, 7, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizFisicoQuimica2 = CriaMatrizSecundario(pkCurso, 14, 8, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizBiologia2 = CriaMatrizSecundario(pkCurso, 15, 9, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizGeologia2 = CriaMatrizSecundario(pkCurso, 16, 10, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEdMulti2 = CriaMatrizSecundario(pkCurso, 857, 10, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)

      Dim pkMatrizMatematicaA3 = CriaMatrizSecundario(pkCurso, 13, 11, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizFisicoQuimica3 = CriaMatrizSecundario(pkCurso, 14, 12, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizBiologia3 = CriaMatrizSecundario(pkCurso, 15, 13, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizGeologia3 = CriaMatrizSecundario(pkCurso, 16, 14, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizEdMulti3 = CriaMatrizSecundario(pkCurso, 857, 14, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)

      ' TIC keeps fifth argument 8. ED, subject 20, uses 12 in this course, where course 613 gave
      ' it 8.
      Dim pkMatrizTIC = CriaMatrizSecundario(pkCurso, 185, 15, "Geral", 8, 0)
      Dim pkMatrizED = CriaMatrizSecundario(pkCurso, 20, 16, "Geral", 12, 0)

      ' Subject 202 is EO here too, with fifth argument 18 as in course 613.
      Dim pkMatrizPsicologia = CriaMatrizSecundario(pkCurso, 202, 17, "Específica", 18, 0)
      ' Subjects 204, 205 and 206 at orders 18 to 20, with fifth argument 12, are this course's
      ' three EB matrices.
      Dim pkMatrizEconomiaC = CriaMatrizSecundario(pkCurso, 204, 18, "Específica", 12, 0)
      Dim pkMatrizGeografia = CriaMatrizSecundario(pkCurso, 205, 19, "Específica", 12, 0)
      Dim pkMatrizDireito = CriaMatrizSecundario(pkCurso, 206, 20, "Específica", 12, 0)
      ' Subjects 197, 199 and 207 at orders 21 to 23 are this course's EC matrices. Subjects 197
      ' and 199 are ED in course 613.
      Dim pkMatrizGeometria = CriaMatrizSecundario(pkCurso, 197, 21, "Específica", 6, 0)
      Dim pkMatrizHistoria = CriaMatrizSecundario(pkCurso, 199, 22, "Específica", 6, 0)
      Dim pkMatrizSociologia = CriaMatrizSecundario(pkCurso, 207, 23, "Específica", 6, 0)
      ' This course has seven ungrouped ED subjects, 192 to 196, 198 and 200, at orders 24 to 30.
      Dim pkMatrizBEG = CriaMatrizSecundario(pkCurso, 192, 24, "Específica", 6, 0)
      Dim pkMatrizCNN = CriaMatrizSecundario(pkCurso, 193, 25, "Específica", 6, 0)
      Dim pkMatrizCOD = CriaMatrizSecundario(pkCurso, 194, 26, "Específica", 6, 0)
      Dim pkMatrizCSV = CriaMatrizSecundario(pkCurso, 195, 27, "Específica", 6, 0)
      Dim pkMatrizEMC = CriaMatrizSecundario(pkCurso, 196, 28, "Específica", 6, 0)
      Dim pkMatrizFS = CriaMatrizSecundario(pkCurso, 198, 29, "Específica", 6, 0)
      Dim pkMatrizGeologia = CriaMatrizSecundario(pkCurso, 200, 30, "Específica", 6, 0)
      ' The grouped "Específica" copies use orders 31 to 42, with the 857 rows sharing 34, 38 and
      ' 42, and all are distributed as ED below.
      Dim pkMatrizMatematicaA4 = CriaMatrizSecundario(pkCurso, 13, 31, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizFisicoQuimica4 = CriaMatrizSecundario(pkCurso, 14, 32, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizBiologia4 = CriaMatrizSecundario(pkCurso, 15, 33, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizGeologia4 = CriaMatrizSecundario(pkCurso, 16, 34, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizEdMulti4 = CriaMatrizSecundario(pkCurso, 857, 34, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizMatematicaA5 = CriaMatrizSecundario(pkCurso, 13, 35, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizFisicoQuimica5 = CriaMatrizSecundario(pkCurso, 14, 36, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizBiologia5 = CriaMatrizSecundario(pkCurso, 15, 37, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizGeologia5 = CriaMatrizSecundario(pkCurso, 16, 38, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEdMulti5 = CriaMatrizSecundario(pkCurso, 857, 38, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizMatematicaA6 = CriaMatrizSecundario(pkCurso, 13, 39, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizFisicoQuimica6 = CriaMatrizSecundario(pkCurso, 14, 40, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizBiologia6 = CriaMatrizSecundario(pkCurso, 15, 41, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizGeologia6 = CriaMatrizSecundario(pkCurso, 16, 42, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizEdMulti6 = CriaMatrizSecundario(pkCurso, 857, 42, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)

      ' The last three rows mirror course 613: subject 201 as ED, and subjects 12 and 1006 as OR.
      Dim pkMatrizOBO = CriaMatrizSecundario(pkCurso, 201, 43, "Específica", 6, 0)
      Dim pkMatrizEFS = CriaMatrizSecundario(pkCurso, 12, 44, "Específica", 6, 0)
      Dim pkMatrizOR = CriaMatrizSecundario(pkCurso, 1006, 45, "Específica", 3, 0)

      'Distribuição curricular

      CriaDistribuicaoSec(pkMatrizGeral1, True, pkTipoDisciplinaGO, 4, 4, 5)
      ' The GO distributions for Geral1 and Geral2 match course 613 value for value.
      CriaDistribuicaoSec(pkMatrizGeral2, True, pkTipoDisciplinaGO, 4, 4, 5)

      ' These twelve LE distributions have the same values as in course 613. The EdMulti1 to
      ' EdMulti3 LE rows follow at the end of the block.
      CriaDistribuicaoSec(pkMatrizMatematicaA1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia1, False, pkTipoDisciplinaLE, 4, 4, 0)

      CriaDistribuicaoSec(pkMatrizMatematicaA2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia2, False, pkTipoDisciplinaLE, 4, 4, 0)

      CriaDistribuicaoSec(pkMatrizMatematicaA3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia3, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' The TIC and ED distributions match course 613, even though ED's matrix has 12 as its fifth
      ' argument here.
      CriaDistribuicaoSec(pkMatrizTIC, False, pkTipoDisciplinaGO, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizED, False, pkTipoDisciplinaGO, 4, 4, 4)

      CriaDistribuicaoSec(pkMatrizPsicologia, True, pkTipoDisciplinaEO, 6, 6, 6)
      ' Three EB rows with True match the three EB matrices created at orders 18 to 20.
      CriaDistribuicaoSec(pkMatrizEconomiaC, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizGeografia, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizDireito, True, pkTipoDisciplinaEB, 6, 6, 0)

      ' These are three EC rows. Having values only in year 12, they fit the EC option row's 0..0
      ' in years 10 and 11.
      CriaDistribuicaoSec(pkMatrizGeometria, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizHistoria, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizSociologia, False, pkTipoDisciplinaEC, 0, 0, 4)

      ' There are seven ungrouped ED rows, two fewer than in course 613, because subjects 197 and
      ' 199 are EC here.
      CriaDistribuicaoSec(pkMatrizBEG, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCNN, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCOD, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCSV, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEMC, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFS, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia, False, pkTipoDisciplinaED, 0, 0, 4)

      ' The twelve grouped ED rows follow the same pattern as course 613, four per group.
      CriaDistribuicaoSec(pkMatrizMatematicaA4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia4, False, pkTipoDisciplinaED, 0, 0, 4)

      CriaDistribuicaoSec(pkMatrizMatematicaA5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia5, False, pkTipoDisciplinaED, 0, 0, 4)

      CriaDistribuicaoSec(pkMatrizMatematicaA6, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica6, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia6, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia6, False, pkTipoDisciplinaED, 0, 0, 4)

      ' Subject 201 is ED. The ED total for this course is 7 + 12 + 1 + 3 = 23 matrices, which the
      ' ED option row limits to at most 1 in year 12.
      CriaDistribuicaoSec(pkMatrizOBO, False, pkTipoDisciplinaED, 0, 0, 4)

      ' The OR rows for subjects 12 and 1006 are unchanged from course 613.
      CriaDistribuicaoSec(pkMatrizEFS, False, pkTipoDisciplinaOR, 2, 2, 2)
      CriaDistribuicaoSec(pkMatrizOR, False, pkTipoDisciplinaOR, 1, 1, 1)

      ' These are the 857 LE copies for the three groups, at 4, 4, 0.
      CriaDistribuicaoSec(pkMatrizEdMulti1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizEdMulti2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizEdMulti3, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' These are the 857 "Específica" copies as ED, one per group, bringing the count to 51
      ' distributions for 51 matrices.
      CriaDistribuicaoSec(pkMatrizEdMulti4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEdMulti5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEdMulti6, False, pkTipoDisciplinaED, 0, 0, 4)

      ' These are the same six option rows as in course 613, with this course's key.
      Dim sql3 As String = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaGO & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaLE & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEO & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' EC and ED are joined here with no space after the comma, as in course 613. The SQL values
      ' are the same either way.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEC & "," & pkTipoDisciplinaED & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaED & "," & pkTipoDisciplinaEC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' This OR row is spaced ", 0, 0, 1" where course 613 has ",0 , 0, 1". The inserted values
      ' are identical.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaOR & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' The batch runs after every CriaDistribuicaoSec call in this block, so this course's option
      ' rows are written last.
      SQL.Q(BdItem.Inovar, sql3, SQL.EmptyParam)

    End If

    ' This block follows the same pattern, for course code 615.
    If Not VerificaSeCursoExiste(615) Then
      ' Course 615 has the most matrices of the four, 69. Its order numbers reach only 60 because
      ' nine 857 rows share the number of the row before them.
      Dim pkCurso = CriaCursoSecundario("Curso Científico-Humanístico de Línguas e Humanidades", "Despacho 5908/2017", 615)

      Dim pkMatrizGeral1 = CriaMatrizSecundario(pkCurso, 168, 1, "Geral", 12, 0)
      Dim pkMatrizGeral2 = CriaMatrizSecundario(pkCurso, 379, 2, "Geral", 12, 0)

      Dim pkMatrizMatematicaA1 = CriaMatrizSecundario(pkCurso, 13, 3, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      ' In this course the LE1 group creates subject 15 at order 4 and subject 14 at order 5. The
      ' variable holding 15 is Geologia1 and the one holding 16 is Biologia1. LE2 and LE3 return
      ' to the order 13, 14, 15, 16.
      Dim pkMatrizGeologia1 = CriaMatrizSecundario(pkCurso, 15, 4, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizFisicoQuimica1 = CriaMatrizSecundario(pkCurso, 14, 5, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizBiologia1 = CriaMatrizSecundario(pkCurso, 16, 6, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizEdMulti1 = CriaMatrizSecundario(pkCurso, 857, 6, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)

      Dim pkMatrizMatematicaA2 = CriaMatrizSecundario(pkCurso, 13, 7, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizFisicoQuimica2 = CriaMatrizSecundario(pkCurso, 14, 8, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizBiologia2 = CriaMatrizSecundario(pkCurso, 15, 9, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizGeologia2 = CriaMatrizSecundario(pkCurso, 16, 10, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEdMulti2 = CriaMatrizSecundario(pkCurso, 857, 10, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)

      Dim pkMatrizMatematicaA3 = CriaMatrizSecundario(pkCurso, 13, 11, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizFisicoQuimica3 = CriaMatrizSecundario(pkCurso, 14, 12, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizBiologia3 = CriaMatrizSecundario(pkCurso, 15, 13, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizGeologia3 = CriaMatrizSecundario(pkCurso, 16, 14, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizEdMulti3 = CriaMatrizSecundario(pkCurso, 857, 14, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)

      Dim pkMatrizTIC = CriaMatrizSecundario(pkCurso, 185, 15, "Geral", 8, 0)
      ' ED again uses 12 as its fifth argument, as in courses 614 and 616.
      Dim pkMatrizED = CriaMatrizSecundario(pkCurso, 20, 16, "Geral", 12, 0)

      ' Subject 208, with fifth argument 18, is this course's EO matrix.
      Dim pkMatrizHCSC = CriaMatrizSecundario(pkCurso, 208, 17, "Específica", 18, 0)
      ' Subjects 205 and 209, with fifth argument 12, are distributed as EB with True below.
      Dim pkMatrizGeografia = CriaMatrizSecundario(pkCurso, 205, 18, "Específica", 12, 0)
      Dim pkMatrizClassicaCultura = CriaMatrizSecundario(pkCurso, 209, 19, "Específica", 12, 0)
      ' This course has three grouped sets of fifteen: the Geral set (LE), this "Específica" set
      ' with fifth argument 14 (EB), and a later "Específica" set with fifth argument 6 (EC).
      Dim pkMatrizEMA1 = CriaMatrizSecundario(pkCurso, 13, 20, "Específica", 14, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatICALP1 = CriaMatrizSecundario(pkCurso, 14, 21, "Específica", 14, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatLP1 = CriaMatrizSecundario(pkCurso, 15, 22, "Específica", 14, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatL1 = CriaMatrizSecundario(pkCurso, 16, 23, "Específica", 14, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizEdMulti4 = CriaMatrizSecundario(pkCurso, 857, 23, "Específica", 14, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizEMA2 = CriaMatrizSecundario(pkCurso, 13, 24, "Específica", 14, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizICALP2 = CriaMatrizSecundario(pkCurso, 14, 25, "Específica", 14, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizLP2 = CriaMatrizSecundario(pkCurso, 15, 26, "Específica", 14, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizL2 = CriaMatrizSecundario(pkCurso, 16, 27, "Específica", 14, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEdMulti5 = CriaMatrizSecundario(pkCurso, 857, 27, "Específica", 14, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEMA3 = CriaMatrizSecundario(pkCurso, 13, 28, "Específica", 14, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizICALP3 = CriaMatrizSecundario(pkCurso, 14, 29, "Específica", 14, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizLP3 = CriaMatrizSecundario(pkCurso, 15, 30, "Específica", 14, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizL3 = CriaMatrizSecundario(pkCurso, 16, 31, "Específica", 14, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizEdMulti6 = CriaMatrizSecundario(pkCurso, 857, 31, "Específica", 14, pkGrupoOpcaoDisciplinarLE3)
      ' Subjects 210 and 211, with fifth argument 12, are the other two ungrouped EB matrices.
      Dim pkMatrizCLE1 = CriaMatrizSecundario(pkCurso, 210, 32, "Específica", 12, 0)
      Dim pkMatrizLSPF = CriaMatrizSecundario(pkCurso, 211, 33, "Específica", 12, 0)
      ' Subjects 198, 199 and 212 at orders 34 to 36 are EC here. Subjects 198 and 199 are ED in
      ' course 613.
      Dim pkMatrizFS = CriaMatrizSecundario(pkCurso, 198, 34, "Específica", 6, 0)
      Dim pkMatrizFI = CriaMatrizSecundario(pkCurso, 199, 35, "Específica", 6, 0)
      Dim pkMatrizCD = CriaMatrizSecundario(pkCurso, 212, 36, "Específica", 6, 0)
      ' The third grouped set takes orders 37 to 48, with the 857 rows sharing 40, 44 and 48, and
      ' every row is distributed as EC.
      Dim pkMatrizMatematicaA4 = CriaMatrizSecundario(pkCurso, 13, 37, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizFisicoQuimica4 = CriaMatrizSecundario(pkCurso, 14, 38, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      ' As in the LE1 Geral group, subject 15 is held in Geologia4 and subject 16 in Biologia4
      ' here.
      Dim pkMatrizGeologia4 = CriaMatrizSecundario(pkCurso, 15, 39, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizBiologia4 = CriaMatrizSecundario(pkCurso, 16, 40, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizEdMulti7 = CriaMatrizSecundario(pkCurso, 857, 40, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      ' The OCA variables hold subjects 13 to 16 under the LE2 key, and the AV variables below
      ' hold the same subjects under LE3.
      Dim pkMatrizOCA1 = CriaMatrizSecundario(pkCurso, 13, 41, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizOCA2 = CriaMatrizSecundario(pkCurso, 14, 42, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizOCA3 = CriaMatrizSecundario(pkCurso, 15, 43, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizOCA4 = CriaMatrizSecundario(pkCurso, 16, 44, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEdMulti8 = CriaMatrizSecundario(pkCurso, 857, 44, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizAV1 = CriaMatrizSecundario(pkCurso, 13, 45, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizAV2 = CriaMatrizSecundario(pkCurso, 14, 46, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizAV3 = CriaMatrizSecundario(pkCurso, 15, 47, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizAV4 = CriaMatrizSecundario(pkCurso, 16, 48, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizEdMulti9 = CriaMatrizSecundario(pkCurso, 857, 48, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      ' Subjects 213, 201 and 207 at orders 49 to 51 are EC in this course.
      Dim pkMatrizHMC = CriaMatrizSecundario(pkCurso, 213, 49, "Específica", 6, 0)
      Dim pkMatrizOBO = CriaMatrizSecundario(pkCurso, 201, 50, "Específica", 6, 0)
      Dim pkMatrizSociologia = CriaMatrizSecundario(pkCurso, 207, 51, "Específica", 6, 0)
      ' Seven ungrouped ED subjects, 192 to 197 and 200, take orders 52 to 58.
      Dim pkMatrizBEG = CriaMatrizSecundario(pkCurso, 192, 52, "Específica", 6, 0)
      Dim pkMatrizCNN = CriaMatrizSecundario(pkCurso, 193, 53, "Específica", 6, 0)
      Dim pkMatrizCOD = CriaMatrizSecundario(pkCurso, 194, 54, "Específica", 6, 0)
      Dim pkMatrizCSV = CriaMatrizSecundario(pkCurso, 195, 55, "Específica", 6, 0)
      Dim pkMatrizEMC = CriaMatrizSecundario(pkCurso, 196, 56, "Específica", 6, 0)
      Dim pkMatrizEMM = CriaMatrizSecundario(pkCurso, 197, 57, "Específica", 6, 0)
      Dim pkMatrizGeologia = CriaMatrizSecundario(pkCurso, 200, 58, "Específica", 6, 0)
      ' Subjects 12 and 1006 close the list at orders 59 and 60, both as OR.
      Dim pkMatrizEFS = CriaMatrizSecundario(pkCurso, 12, 59, "Específica", 6, 0)
      Dim pkMatrizOR = CriaMatrizSecundario(pkCurso, 1006, 60, "Específica", 3, 0)

      'Distribuição curricular

      CriaDistribuicaoSec(pkMatrizGeral1, True, pkTipoDisciplinaGO, 4, 4, 5)
      ' The GO distributions are unchanged from the other courses.
      CriaDistribuicaoSec(pkMatrizGeral2, True, pkTipoDisciplinaGO, 4, 4, 5)

      CriaDistribuicaoSec(pkMatrizMatematicaA1, False, pkTipoDisciplinaLE, 4, 4, 0)
      ' The LE1 distributions follow the creation order above, subjects 13, 15, 14, 16, each at 4,
      ' 4, 0.
      CriaDistribuicaoSec(pkMatrizGeologia1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia1, False, pkTipoDisciplinaLE, 4, 4, 0)

      CriaDistribuicaoSec(pkMatrizMatematicaA2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia2, False, pkTipoDisciplinaLE, 4, 4, 0)

      CriaDistribuicaoSec(pkMatrizMatematicaA3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia3, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' The TIC and ED distributions are as in the other courses.
      CriaDistribuicaoSec(pkMatrizTIC, False, pkTipoDisciplinaGO, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizED, False, pkTipoDisciplinaGO, 4, 4, 4)

      ' The single EO distribution in this course is subject 208.
      CriaDistribuicaoSec(pkMatrizHCSC, True, pkTipoDisciplinaEO, 6, 6, 6)

      ' EB in this course spans 19 matrices with True. The EB option row still sets exactly 2 in
      ' years 10 and 11, so the choice is wider here than in the other three courses.
      CriaDistribuicaoSec(pkMatrizGeografia, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizClassicaCultura, True, pkTipoDisciplinaEB, 6, 6, 0)
      ' In this course, the "Específica" copies of subjects 13 to 16 are EB with 6, 6, 0, one
      ' matrix per foreign-language group.
      CriaDistribuicaoSec(pkMatrizEMA1, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatICALP1, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatLP1, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatL1, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizEMA2, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizICALP2, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizLP2, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizL2, True, pkTipoDisciplinaEB, 6, 6, 0)

      CriaDistribuicaoSec(pkMatrizEMA3, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizICALP3, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizLP3, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizL3, True, pkTipoDisciplinaEB, 6, 6, 0)
      ' Subjects 210 and 211 finish the main EB list. The three 857 EB copies come later, with the
      ' other EdMulti rows.
      CriaDistribuicaoSec(pkMatrizCLE1, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizLSPF, True, pkTipoDisciplinaEB, 6, 6, 0)

      ' This course has 21 EC matrices: these three, twelve grouped copies, three ungrouped
      ' subjects below and three 857 copies. The EC option row allows 1 to 2 of them in year 12.
      CriaDistribuicaoSec(pkMatrizFS, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFI, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCD, False, pkTipoDisciplinaEC, 0, 0, 4)

      ' Here the second set of "Específica" copies of the grouped subjects is EC, where courses
      ' 613, 614 and 616 use ED.
      CriaDistribuicaoSec(pkMatrizMatematicaA4, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica4, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia4, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia4, False, pkTipoDisciplinaEC, 0, 0, 4)

      ' These are the LE2 EC copies, subjects 13 to 16.
      CriaDistribuicaoSec(pkMatrizOCA1, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizOCA2, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizOCA3, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizOCA4, False, pkTipoDisciplinaEC, 0, 0, 4)

      ' These are the LE3 EC copies, subjects 13 to 16.
      CriaDistribuicaoSec(pkMatrizAV1, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizAV2, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizAV3, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizAV4, False, pkTipoDisciplinaEC, 0, 0, 4)

      ' Subject 201 is EC here, alongside subjects 213 and 207.
      CriaDistribuicaoSec(pkMatrizHMC, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizOBO, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizSociologia, False, pkTipoDisciplinaEC, 0, 0, 4)

      ' These seven rows are the only ED distributions in this course, so ED's year-12 limit of
      ' 0..1 applies to them alone.
      CriaDistribuicaoSec(pkMatrizBEG, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCNN, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCOD, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCSV, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEMC, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEMM, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia, False, pkTipoDisciplinaED, 0, 0, 4)

      ' The OR rows are the same as in every course.
      CriaDistribuicaoSec(pkMatrizEFS, False, pkTipoDisciplinaOR, 2, 2, 2)
      CriaDistribuicaoSec(pkMatrizOR, False, pkTipoDisciplinaOR, 1, 1, 1)

      ' These are the 857 LE copies, as in the other courses.
      CriaDistribuicaoSec(pkMatrizEdMulti1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizEdMulti2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizEdMulti3, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' Here the 857 "Específica" copies split. EdMulti4 to EdMulti6 are EB with True, matching
      ' the fifth-argument-14 set they were created in.
      CriaDistribuicaoSec(pkMatrizEdMulti4, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizEdMulti5, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizEdMulti6, True, pkTipoDisciplinaEB, 6, 6, 0)

      ' EdMulti7 to EdMulti9 belong to the third grouped set and take its EC values, completing 69
      ' distributions for 69 matrices.
      CriaDistribuicaoSec(pkMatrizEdMulti7, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEdMulti8, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEdMulti9, False, pkTipoDisciplinaEC, 0, 0, 4)

      ' These are the same six option rows as in course 613, with this course's key.
      Dim sql3 As String = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaGO & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaLE & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEO & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' Unlike courses 613 and 614, the EC and ED keys are joined here with a space after the
      ' comma. The inserted values are the same.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEC & ", " & pkTipoDisciplinaED & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaED & ", " & pkTipoDisciplinaEC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaOR & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' The batch for course 615 runs last in its block, after all 69 distributions.
      SQL.Q(BdItem.Inovar, sql3, SQL.EmptyParam)

    End If

    ' This block follows the same pattern, for course code 616.
    If Not VerificaSeCursoExiste(616) Then
      ' Course 616 follows course 614's numbering, with the 857 rows sharing orders 6, 10, 14, 36,
      ' 40 and 44, so 53 matrices use orders 1 to 47.
      Dim pkCurso = CriaCursoSecundario("Curso Científico-Humanístico de Artes Visuais", "Despacho 5908/2017", 616)

      Dim pkMatrizGeral1 = CriaMatrizSecundario(pkCurso, 168, 1, "Geral", 12, 0)
      Dim pkMatrizGeral2 = CriaMatrizSecundario(pkCurso, 379, 2, "Geral", 12, 0)

      Dim pkMatrizMatematicaA1 = CriaMatrizSecundario(pkCurso, 13, 3, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizFisicoQuimica1 = CriaMatrizSecundario(pkCurso, 14, 4, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizBiologia1 = CriaMatrizSecundario(pkCurso, 15, 5, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizGeologia1 = CriaMatrizSecundario(pkCurso, 16, 6, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizEdMulti1 = CriaMatrizSecundario(pkCurso, 857, 6, "Geral", 8, pkGrupoOpcaoDisciplinarLE1)

      Dim pkMatrizMatematicaA2 = CriaMatrizSecundario(pkCurso, 13, 7, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizFisicoQuimica2 = CriaMatrizSecundario(pkCurso, 14, 8, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizBiologia2 = CriaMatrizSecundario(pkCurso, 15, 9, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizGeologia2 = CriaMatrizSecundario(pkCurso, 16, 10, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEdMulti2 = CriaMatrizSecundario(pkCurso, 857, 10, "Geral", 8, pkGrupoOpcaoDisciplinarLE2)

      Dim pkMatrizMatematicaA3 = CriaMatrizSecundario(pkCurso, 13, 11, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizFisicoQuimica3 = CriaMatrizSecundario(pkCurso, 14, 12, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizBiologia3 = CriaMatrizSecundario(pkCurso, 15, 13, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizGeologia3 = CriaMatrizSecundario(pkCurso, 16, 14, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizEdMulti3 = CriaMatrizSecundario(pkCurso, 857, 14, "Geral", 8, pkGrupoOpcaoDisciplinarLE3)

      Dim pkMatrizTIC = CriaMatrizSecundario(pkCurso, 185, 15, "Geral", 8, 0)
      ' ED's fifth argument is 12 here, as in courses 614 and 615.
      Dim pkMatrizED = CriaMatrizSecundario(pkCurso, 20, 16, "Geral", 12, 0)

      ' Subject 214 has fifth argument 19, the largest in any course, and it is this course's EO
      ' matrix.
      Dim pkMatrizHCA = CriaMatrizSecundario(pkCurso, 214, 17, "Específica", 19, 0)
      ' Subjects 189, 215 and 216 at orders 18 to 20 are EB. Subject 189 is EB in course 613 as
      ' well.
      Dim pkMatrizDesenho = CriaMatrizSecundario(pkCurso, 189, 18, "Específica", 12, 0)
      Dim pkMatANV = CriaMatrizSecundario(pkCurso, 215, 19, "Específica", 12, 0)
      Dim pkMatrizEMVP = CriaMatrizSecundario(pkCurso, 216, 20, "Específica", 12, 0)
      ' Subjects 217, 218 and 219, with fifth argument 7, are this course's EC matrices.
      Dim pkMatrizAOV = CriaMatrizSecundario(pkCurso, 217, 21, "Específica", 7, 0)
      Dim pkMatrizARV = CriaMatrizSecundario(pkCurso, 218, 22, "Específica", 7, 0)
      Dim pkMatrizCAV = CriaMatrizSecundario(pkCurso, 219, 23, "Específica", 7, 0)
      ' Nine ungrouped ED subjects, 192 to 200, take orders 24 to 32, as in course 613.
      Dim pkMatrizBEG = CriaMatrizSecundario(pkCurso, 192, 24, "Específica", 6, 0)
      Dim pkMatrizCNN = CriaMatrizSecundario(pkCurso, 193, 25, "Específica", 6, 0)
      Dim pkMatrizCOD = CriaMatrizSecundario(pkCurso, 194, 26, "Específica", 6, 0)
      Dim pkMatrizCSV = CriaMatrizSecundario(pkCurso, 195, 27, "Específica", 6, 0)
      Dim pkMatrizEMC = CriaMatrizSecundario(pkCurso, 196, 28, "Específica", 6, 0)
      Dim pkMatrizEMM = CriaMatrizSecundario(pkCurso, 197, 29, "Específica", 6, 0)
      Dim pkMatrizFS = CriaMatrizSecundario(pkCurso, 198, 30, "Específica", 6, 0)
      Dim pkMatrizFI = CriaMatrizSecundario(pkCurso, 199, 31, "Específica", 6, 0)
      Dim pkMatrizGeologia = CriaMatrizSecundario(pkCurso, 200, 32, "Específica", 6, 0)
      ' The grouped "Específica" copies use orders 33 to 44, and all are distributed as ED.
      Dim pkMatrizMatematicaA4 = CriaMatrizSecundario(pkCurso, 13, 33, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizFisicoQuimica4 = CriaMatrizSecundario(pkCurso, 14, 34, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizBiologia4 = CriaMatrizSecundario(pkCurso, 15, 35, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizGeologia4 = CriaMatrizSecundario(pkCurso, 16, 36, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizEdMulti4 = CriaMatrizSecundario(pkCurso, 857, 36, "Específica", 6, pkGrupoOpcaoDisciplinarLE1)
      Dim pkMatrizMatematicaA5 = CriaMatrizSecundario(pkCurso, 13, 37, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizFisicoQuimica5 = CriaMatrizSecundario(pkCurso, 14, 38, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizBiologia5 = CriaMatrizSecundario(pkCurso, 15, 39, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizGeologia5 = CriaMatrizSecundario(pkCurso, 16, 40, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizEdMulti5 = CriaMatrizSecundario(pkCurso, 857, 40, "Específica", 6, pkGrupoOpcaoDisciplinarLE2)
      Dim pkMatrizMatematicaA6 = CriaMatrizSecundario(pkCurso, 13, 41, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizFisicoQuimica6 = CriaMatrizSecundario(pkCurso, 14, 42, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizBiologia6 = CriaMatrizSecundario(pkCurso, 15, 43, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizGeologia6 = CriaMatrizSecundario(pkCurso, 16, 44, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      Dim pkMatrizEdMulti6 = CriaMatrizSecundario(pkCurso, 857, 44, "Específica", 6, pkGrupoOpcaoDisciplinarLE3)
      ' Orders 45 to 47 close the list with subject 201 as ED and subjects 12 and 1006 as OR.
      Dim pkMatrizOBO = CriaMatrizSecundario(pkCurso, 201, 45, "Específica", 6, 0)
      Dim pkMatrizEFS = CriaMatrizSecundario(pkCurso, 12, 46, "Específica", 6, 0)
      Dim pkMatrizOR = CriaMatrizSecundario(pkCurso, 1006, 47, "Específica", 3, 0)

      ' The GO rows are unchanged from the other courses.
      CriaDistribuicaoSec(pkMatrizGeral1, True, pkTipoDisciplinaGO, 4, 4, 5)
      CriaDistribuicaoSec(pkMatrizGeral2, True, pkTipoDisciplinaGO, 4, 4, 5)

      ' These are twelve LE rows. The 857 LE copies come after the OR rows.
      CriaDistribuicaoSec(pkMatrizMatematicaA1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia1, False, pkTipoDisciplinaLE, 4, 4, 0)

      CriaDistribuicaoSec(pkMatrizMatematicaA2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia2, False, pkTipoDisciplinaLE, 4, 4, 0)

      CriaDistribuicaoSec(pkMatrizMatematicaA3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizBiologia3, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizGeologia3, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' The TIC and ED distributions match the other courses.
      CriaDistribuicaoSec(pkMatrizTIC, False, pkTipoDisciplinaGO, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizED, False, pkTipoDisciplinaGO, 4, 4, 4)

      ' EO in this course is the subject 214 matrix, again at 6, 6, 6.
      CriaDistribuicaoSec(pkMatrizHCA, True, pkTipoDisciplinaEO, 6, 6, 6)

      ' These are the EB rows for subjects 189, 215 and 216, all with True.
      CriaDistribuicaoSec(pkMatrizDesenho, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatANV, True, pkTipoDisciplinaEB, 6, 6, 0)
      CriaDistribuicaoSec(pkMatrizEMVP, True, pkTipoDisciplinaEB, 6, 6, 0)

      ' These are the EC rows for subjects 217, 218 and 219, at 0, 0, 4.
      CriaDistribuicaoSec(pkMatrizAOV, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizARV, False, pkTipoDisciplinaEC, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCAV, False, pkTipoDisciplinaEC, 0, 0, 4)

      ' These are nine ungrouped ED rows, the same subjects as in course 613.
      CriaDistribuicaoSec(pkMatrizBEG, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCNN, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCOD, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizCSV, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEMC, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEMM, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFS, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFI, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia, False, pkTipoDisciplinaED, 0, 0, 4)

      ' The grouped ED rows start here with LE1, four rows per group.
      CriaDistribuicaoSec(pkMatrizMatematicaA4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia4, False, pkTipoDisciplinaED, 0, 0, 4)

      CriaDistribuicaoSec(pkMatrizMatematicaA5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia5, False, pkTipoDisciplinaED, 0, 0, 4)

      CriaDistribuicaoSec(pkMatrizMatematicaA6, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizFisicoQuimica6, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizBiologia6, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizGeologia6, False, pkTipoDisciplinaED, 0, 0, 4)

      ' Subject 201 is ED, the 22nd ED matrix in this course before the three 857 copies.
      CriaDistribuicaoSec(pkMatrizOBO, False, pkTipoDisciplinaED, 0, 0, 4)

      ' The OR rows for subjects 12 and 1006.
      CriaDistribuicaoSec(pkMatrizEFS, False, pkTipoDisciplinaOR, 2, 2, 2)
      CriaDistribuicaoSec(pkMatrizOR, False, pkTipoDisciplinaOR, 1, 1, 1)

      ' These are the 857 LE copies, one per group.
      CriaDistribuicaoSec(pkMatrizEdMulti1, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizEdMulti2, False, pkTipoDisciplinaLE, 4, 4, 0)
      CriaDistribuicaoSec(pkMatrizEdMulti3, False, pkTipoDisciplinaLE, 4, 4, 0)

      ' The 857 "Específica" copies as ED give 53 distributions for 53 matrices.
      CriaDistribuicaoSec(pkMatrizEdMulti4, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEdMulti5, False, pkTipoDisciplinaED, 0, 0, 4)
      CriaDistribuicaoSec(pkMatrizEdMulti6, False, pkTipoDisciplinaED, 0, 0, 4)

      ' These option rows match the other three courses value for value. Keeping them equal means
      ' repeating a change to any limit in all four blocks.
      Dim sql3 As String = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaGO & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaLE & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEO & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' EC and ED point at each other here as in every course, with spacing as in course 615.
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaEC & ", " & pkTipoDisciplinaED & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaED & ", " & pkTipoDisciplinaEC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      sql3 = sql3 & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso & ", " & pkTipoDisciplinaOR & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
      ' Each course batch holds seven rows (GO, LE, EO, EB, EC, ED and OR), so a run in which none
      ' of the four courses existed writes 28 option rows in all.
      SQL.Q(BdItem.Inovar, sql3, SQL.EmptyParam)

    End If

  End Sub

  ''' <summary>
  ''' This returns the same text as the class name suffix and the file name.
  ''' </summary>
  Public Overrides Function Version() As String
    ' Version returns a fixed literal, so it does not depend on Bd, CreatedOn or anything ChildRun
    ' writes.
    Return "2012.275"
  End Function

#End Region

End Class
End Namespace
