Imports System.Data.SqlClient
Imports InovarMais.Core


Namespace LorroTix
''' <summary>
''' Update step for the Secundário database. It adds the arts courses with internal codes 639 to 646
''' and the common course 647, with their curricular matrices and yearly distributions. Each piece
''' checks for an existing row first, so running the step again adds nothing already present.
''' </summary>
Friend Class Regular_2012324
   Inherits RegularHelper
   Implements IUpdateBD

   ''' <summary>
   ''' Always returns Secundário. Nothing in this class reads it; it only reports the step's target
   ''' through the IUpdateBD contract. The queries below all go through the Basico provider helper
   ''' whatever this returns.
   ''' </summary>
   Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
      Get
         Return [Shared].BdItem.Secundário
      End Get
   End Property

   ''' <summary>
   ''' A fixed value, so it is the same on every run.
   ''' </summary>
   Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
         ' Together with Version, this gives the step a fixed identity through the interface.
         ' Neither value depends on the database or on the school key.
         Return New Date(2018, 07, 24, 11, 11, 0)
      End Get
   End Property

   ''' <summary>
   ''' Shadows rather than Overrides. This is the IUpdateBD entry point, and it hands the school key
   ''' to the base MotherRun.
   ''' </summary>
   Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
      ' All work goes through the base class. ChildRun is declared Overrides, so any base-class
      ' call to ChildRun on this instance runs the override below, whatever type the caller holds.
      MyBase.MotherRun(pkEscola)
   End Sub

   ''' <summary>
   ''' pkEscola is not used here. The rows written below are tied to school 1.
   ''' </summary>
   Public Overrides Sub ChildRun(pkEscola As Integer)
      ' Courses whose internal code already exists are skipped entirely, even if an earlier run
      ' stopped partway through their matrices. The per-matrix check only protects rows of a
      ' course created in the same run.
      CursosArtisticos()
   End Sub

   ''' <summary>
   ''' Each course checks its own internal code before writing anything.
   ''' </summary>
   Private Sub CursosArtisticos()
      ' The eight arts builders run in code order, 639 to 646. Each goes through
      ' CriaCursoArtistico and CriaMatrizArtistico in this class and touches only its own course.
      ' None depends on another having run.
      CursoDesignComunicacao()
      CursoDesignProduto()
      CursoProducaoArtistica()
      CursoComunicacaoAudioVisual()
      CursoSecundarioDanca()
      CursoSecundarioMusica()
      CursoSecundarioCanto()
      CursoSecundarioCantoGregoriano()
      ' Runs last. It is the only builder that checks for its course with VerificaSeCursoExiste
      ' and an Integer code, and builds rows through the base helpers instead of the
      ' CriaMatrizArtistico path below.
      CursoComun()
   End Sub


   ''' <summary>
   ''' This course is built through the secondary helpers, not CriaMatrizArtistico. The early exit
   ''' on code 647 skips the whole course, matrices included, once it exists.
   ''' </summary>
   Private Sub CursoComun()
      If VerificaSeCursoExiste(647) Then
         Exit Sub
      End If
      ' The returned id goes straight to every following call. Unlike the arts path, no -1 value
      ' is checked here. The course name and decree text are passed as arguments rather than fixed
      ' in an INSERT string.
      Dim idCurso = CriaCursoSecundario("Curso Artistico 10º Ano Comum (DL Nº55/2018)", "Decreto-Lei n.º 55/2018", 647)

      ' The general subjects and option groups 25, 26 and 43 match the first fifteen entries of
      ' each arts course, with the same order values.
      Dim m201 = CriaMatrizSecundario(idCurso, 168, 1, "Geral", 6, 0)
      ' Orders 2 to 13 repeat subjects 13, 14, 15 and 16 once for each of groups 25, 26 and 43.
      ' Each call returns its own matrix id, kept in its own variable for the distribution calls
      ' further down.
      Dim m202 = CriaMatrizSecundario(idCurso, 13, 2, "Geral", 4, 25)
      Dim m203 = CriaMatrizSecundario(idCurso, 14, 3, "Geral", 4, 25)
      Dim m204 = CriaMatrizSecundario(idCurso, 15, 4, "Geral", 4, 25)
      Dim m205 = CriaMatrizSecundario(idCurso, 16, 5, "Geral", 4, 25)
      Dim m206 = CriaMatrizSecundario(idCurso, 13, 6, "Geral", 4, 26)
      Dim m207 = CriaMatrizSecundario(idCurso, 14, 7, "Geral", 4, 26)
      Dim m208 = CriaMatrizSecundario(idCurso, 15, 8, "Geral", 4, 26)
      Dim m209 = CriaMatrizSecundario(idCurso, 16, 9, "Geral", 4, 26)
      Dim m210 = CriaMatrizSecundario(idCurso, 13, 10, "Geral", 4, 43)
      Dim m211 = CriaMatrizSecundario(idCurso, 14, 11, "Geral", 4, 43)
      Dim m212 = CriaMatrizSecundario(idCurso, 15, 12, "Geral", 4, 43)
      Dim m213 = CriaMatrizSecundario(idCurso, 16, 13, "Geral", 4, 43)
      ' Subjects 185 and 20 at orders 14 and 15 return to group 0, as in the arts courses.
      Dim m214 = CriaMatrizSecundario(idCurso, 185, 14, "Geral", 4, 0)
      ' Here the caller passes the category text "Geral" directly. In CriaMatrizArtistico the
      ' Categoria is derived from the component code instead.
      Dim m215 = CriaMatrizSecundario(idCurso, 20, 15, "Geral", 4, 0)

      ' The third argument uses the same component codes as the arts courses: 21 for fixed general
      ' subjects and 22 for subjects inside an option group.
      CriaDistribuicaoSec(m201, False, 21, 4, 0, 0)
      ' Each distribution hangs off a matrix id returned above. m201 to m215 are paired one-to-one
      ' in the order they were created, so every matrix variable must exist before its
      ' distribution call.
      CriaDistribuicaoSec(m202, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m203, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m204, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m205, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m206, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m207, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m208, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m209, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m210, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m211, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m212, False, 22, 4, 0, 0)
      CriaDistribuicaoSec(m213, False, 22, 4, 0, 0)
      ' m214 and m215 switch back to component 21 because they sit outside any option group,
      ' matching the group 0 they were created with.
      CriaDistribuicaoSec(m214, False, 21, 4, 0, 0)
      CriaDistribuicaoSec(m215, False, 21, 4, 0, 0)

      ' These three subjects are the ones at orders 16, 29 and 30 of the design courses (216, 214
      ' and 496). Here their order values run on without a gap, 16 to 18.
      Dim m216 = CriaMatrizSecundario(idCurso, 216, 16, "Específica", 6, 0)
      Dim m217 = CriaMatrizSecundario(idCurso, 214, 17, "Específica", 6, 0)
      Dim m218 = CriaMatrizSecundario(idCurso, 496, 18, "Específica", 6, 0)

      ' The components match those the design courses give the same subjects: 23 for 216, and 25
      ' for 214 and 496. The fourth argument (4, 6, 8) equals the first value of each subject's
      ' arts load list and is passed through unchanged.
      CriaDistribuicaoSec(m216, False, 23, 4, 0, 0)
      CriaDistribuicaoSec(m217, False, 25, 6, 0, 0)
      CriaDistribuicaoSec(m218, False, 25, 8, 0, 0)

      ' Subject 12 keeps component 27, as in the arts courses. There it sits near the end at order
      ' 39 or later; here it is order 19.
      Dim m219 = CriaMatrizSecundario(idCurso, 12, 19, "Específica", 3, 0)

      CriaDistribuicaoSec(m219, False, 27, 1, 0, 0)

      ' Subject 1006 closes the matrix and shares component 27 with subject 12, as it does at the
      ' end of every arts course.
      Dim m263 = CriaMatrizSecundario(idCurso, 1006, 20, "Específica", 3, 0)

      ' Nothing else follows. Subjects such as 189, 495 and 502 from the arts courses have no
      ' counterpart in this course.
      CriaDistribuicaoSec(m263, False, 27, 1, 0, 0)

   End Sub


   ''' <summary>
   ''' Builds course 639. On a fresh run its 26 entries write 26 matrix rows, 26 component links and
   ''' 58 distribution rows. Courses 640 and 641 repeat this list argument for argument and differ
   ''' only in code and name.
   ''' </summary>
   Private Sub CursoDesignComunicacao()
      Dim idCurso = CriaCursoArtistico("639", "Curso de Design de Comunicação")

      ' Arguments are order, subject, component, option group (0 for none), years, and the load
      ' for each year. Subjects 13 to 16 repeat under groups 25, 26 and 43 with component 22, so
      ' each of them gets three matrices. Order values are not contiguous (19 to 29, 32 to 42) and
      ' are stored as given.
      CriaMatrizArtistico(idCurso, 1, 168, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 5})
      ' Each of these twelve option-group entries covers only years 14 and 15. Each therefore
      ' writes two distribution rows, ordem 1 and ordem 2, both with load 4.
      CriaMatrizArtistico(idCurso, 2, 13, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 3, 14, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 4, 15, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 5, 16, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 6, 13, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 7, 14, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 8, 15, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 9, 16, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 10, 13, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 11, 14, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 12, 15, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 13, 16, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      ' Subject 185 stops after year 15 like the option-group subjects, while subject 20 on the
      ' next line runs all three years.
      CriaMatrizArtistico(idCurso, 14, 185, 21, 0, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 15, 20, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 16, 216, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      ' Subject 189 starts in year 15. Its rows get ordem 1 for year 15 and ordem 2 for year 16,
      ' because ordem counts list positions, not years.
      CriaMatrizArtistico(idCurso, 17, 189, 23, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {6, 6})
      CriaMatrizArtistico(idCurso, 18, 495, 24, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 19, 5, 24, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 29, 214, 25, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {6, 6, 6})
      ' The final load doubles, 8, 8 then 16, so the year 16 distribution row for subject 496
      ' stores 16.
      CriaMatrizArtistico(idCurso, 30, 496, 25, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {8, 8, 16})
      ' Orders 31 and 32 use component 26, so they share Categoria Técnica-Artística with orders
      ' 29 and 30, which use 25.
      CriaMatrizArtistico(idCurso, 31, 497, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 32, 498, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      ' The trailing entries (12, 502, 1006) close every arts course. Only their order numbers
      ' shift: 39 to 41 in dance, 44 to 46 in music, 45 to 47 in singing.
      CriaMatrizArtistico(idCurso, 42, 12, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      ' Single-year entry: one distribution row for year 16, with ordem 1 and load 176.
      CriaMatrizArtistico(idCurso, 43, 502, 28, 0, New List(Of Integer) From {16}, New List(Of Integer) From {176})
      ' Subject 1006 shares component 27 with subject 12 but carries load 1 in each year instead
      ' of 2.
      CriaMatrizArtistico(idCurso, 44, 1006, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {1, 1, 1})


   End Sub

   Private Sub CursoDesignProduto()
      ' Same argument lists as course 639. Each course writes its rows under its own idCurso, so
      ' the identical lists share no rows, and a change to one course does not reach the others.
      Dim idCurso = CriaCursoArtistico("640", "Curso de Design de Produto")

      CriaMatrizArtistico(idCurso, 1, 168, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 5})
      CriaMatrizArtistico(idCurso, 2, 13, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 3, 14, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 4, 15, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 5, 16, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 6, 13, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 7, 14, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 8, 15, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 9, 16, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 10, 13, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 11, 14, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 12, 15, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 13, 16, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 14, 185, 21, 0, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 15, 20, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 16, 216, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 17, 189, 23, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {6, 6})
      CriaMatrizArtistico(idCurso, 18, 495, 24, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 19, 5, 24, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 29, 214, 25, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {6, 6, 6})
      CriaMatrizArtistico(idCurso, 30, 496, 25, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {8, 8, 16})
      CriaMatrizArtistico(idCurso, 31, 497, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 32, 498, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 42, 12, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 43, 502, 28, 0, New List(Of Integer) From {16}, New List(Of Integer) From {176})
      CriaMatrizArtistico(idCurso, 44, 1006, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {1, 1, 1})


   End Sub

   Private Sub CursoProducaoArtistica()
      ' Course 641 repeats the 639 list, so on a fresh run it also writes 26 matrices and 58
      ' distribution rows.
      Dim idCurso = CriaCursoArtistico("641", "Curso de Produção Artistica")

      CriaMatrizArtistico(idCurso, 1, 168, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 5})
      CriaMatrizArtistico(idCurso, 2, 13, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 3, 14, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 4, 15, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 5, 16, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 6, 13, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 7, 14, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 8, 15, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 9, 16, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 10, 13, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 11, 14, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 12, 15, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 13, 16, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 14, 185, 21, 0, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 15, 20, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 16, 216, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 17, 189, 23, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {6, 6})
      CriaMatrizArtistico(idCurso, 18, 495, 24, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 19, 5, 24, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 29, 214, 25, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {6, 6, 6})
      CriaMatrizArtistico(idCurso, 30, 496, 25, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {8, 8, 16})
      CriaMatrizArtistico(idCurso, 31, 497, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 32, 498, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 42, 12, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 43, 502, 28, 0, New List(Of Integer) From {16}, New List(Of Integer) From {176})
      CriaMatrizArtistico(idCurso, 44, 1006, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {1, 1, 1})


   End Sub

   Private Sub CursoComunicacaoAudioVisual()
      ' Course 642 follows the 639 list except at orders 17 and 18. Those entries have the same
      ' year lists, so the counts stay at 26 matrices and 58 distribution rows.
      Dim idCurso = CriaCursoArtistico("642", "Curso de Comunicação Audio-Visual")

      CriaMatrizArtistico(idCurso, 1, 168, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 5})
      CriaMatrizArtistico(idCurso, 2, 13, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 3, 14, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 4, 15, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 5, 16, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 6, 13, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 7, 14, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 8, 15, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 9, 16, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 10, 13, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 11, 14, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 12, 15, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 13, 16, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 14, 185, 21, 0, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 15, 20, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 16, 216, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      ' Orders 17 and 18 use subjects 499 and 260 where the design courses use 189 and 495.
      CriaMatrizArtistico(idCurso, 17, 499, 23, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {6, 6})
      ' Subject 260 takes component 24, the component 495 has in the design courses, so it is also
      ' filed as Científica.
      CriaMatrizArtistico(idCurso, 18, 260, 24, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 19, 5, 24, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 29, 214, 25, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {6, 6, 6})
      CriaMatrizArtistico(idCurso, 30, 496, 25, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {8, 8, 16})
      CriaMatrizArtistico(idCurso, 31, 497, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 32, 498, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 42, 12, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 43, 502, 28, 0, New List(Of Integer) From {16}, New List(Of Integer) From {176})
      CriaMatrizArtistico(idCurso, 44, 1006, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {1, 1, 1})
   End Sub

   Private Sub CursoSecundarioDanca()
      ' Course 643 has 23 entries, giving 23 matrices and 52 distribution rows on a fresh run. Its
      ' order values jump from 16 to 26 and from 29 to 39.
      Dim idCurso = CriaCursoArtistico("643", "Curso Secundário de Dança")

      CriaMatrizArtistico(idCurso, 1, 168, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 5})
      CriaMatrizArtistico(idCurso, 2, 13, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 3, 14, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 4, 15, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 5, 16, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 6, 13, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 7, 14, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 8, 15, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 9, 16, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 10, 13, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 11, 14, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 12, 15, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 13, 16, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 14, 185, 21, 0, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      ' Unlike the other courses, subject 20 is absent here, and order 15 goes to subject 216.
      CriaMatrizArtistico(idCurso, 15, 216, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      ' Subject 53 shares component 23 with subject 216 at order 15, so both get Categoria
      ' Científica, with loads 2 and 3 per year respectively.
      CriaMatrizArtistico(idCurso, 16, 53, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      ' Orders 26 and 27 carry 10 in each of the three years. Apart from subject 502's single 176,
      ' no other per-year value in this course is higher.
      CriaMatrizArtistico(idCurso, 26, 57, 26, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {10, 10, 10})
      CriaMatrizArtistico(idCurso, 27, 503, 26, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {10, 10, 10})
      ' Subject 408 reappears in course 644 with component 24 and three years. Here it is
      ' component 26 for years 15 and 16 only.
      CriaMatrizArtistico(idCurso, 28, 408, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {2, 2})
      CriaMatrizArtistico(idCurso, 29, 409, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {2, 2})
      CriaMatrizArtistico(idCurso, 39, 12, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 40, 502, 28, 0, New List(Of Integer) From {16}, New List(Of Integer) From {176})
      CriaMatrizArtistico(idCurso, 41, 1006, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {1, 1, 1})


   End Sub

   Private Sub CursoSecundarioMusica()
      ' Course 644 has 28 entries, giving 28 matrices and 66 distribution rows on a fresh run. Its
      ' component 24 block starts at order 28 after a gap from 18.
      Dim idCurso = CriaCursoArtistico("644", "Curso Secundário de Música")

      CriaMatrizArtistico(idCurso, 1, 168, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 5})
      CriaMatrizArtistico(idCurso, 2, 13, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 3, 14, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 4, 15, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 5, 16, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 6, 13, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 7, 14, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 8, 15, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 9, 16, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 10, 13, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 11, 14, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 12, 15, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 13, 16, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 14, 185, 21, 0, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 15, 20, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 16, 216, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      ' Orders 16 to 18 (subjects 216, 47 and 312 with loads 3, 2 and 3) are repeated unchanged in
      ' courses 645 and 646.
      CriaMatrizArtistico(idCurso, 17, 47, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 18, 312, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      CriaMatrizArtistico(idCurso, 28, 56, 24, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 29, 317, 24, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 30, 408, 24, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 31, 49, 24, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      ' From here the component 26 entries cover only years 15 and 16 with load 1, so each writes
      ' two distribution rows. Subject 319 with these values recurs in 645 and 646.
      CriaMatrizArtistico(idCurso, 32, 410, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {1, 1})
      CriaMatrizArtistico(idCurso, 33, 309, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {1, 1})
      CriaMatrizArtistico(idCurso, 34, 319, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {1, 1})
      CriaMatrizArtistico(idCurso, 44, 12, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 45, 502, 28, 0, New List(Of Integer) From {16}, New List(Of Integer) From {176})
      CriaMatrizArtistico(idCurso, 46, 1006, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {1, 1, 1})


   End Sub

   Private Sub CursoSecundarioCanto()
      ' Course 645 has 29 entries, giving 29 matrices and 68 distribution rows on a fresh run, the
      ' most of any course in this step.
      Dim idCurso = CriaCursoArtistico("645", "Curso Secundário de Canto")

      CriaMatrizArtistico(idCurso, 1, 168, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 5})
      CriaMatrizArtistico(idCurso, 2, 13, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 3, 14, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 4, 15, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 5, 16, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 6, 13, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 7, 14, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 8, 15, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 9, 16, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 10, 13, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 11, 14, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 12, 15, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 13, 16, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 14, 185, 21, 0, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 15, 20, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 16, 216, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      CriaMatrizArtistico(idCurso, 17, 47, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 18, 312, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      ' Orders 19 and 20 follow straight after 18. In 644 and 646 the component 24 block starts at
      ' order 28 instead.
      CriaMatrizArtistico(idCurso, 19, 313, 24, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 20, 49, 24, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      ' Subject 15 appears here a fourth time, as a component 26 matrix with no group. Group and
      ' component keep it distinct from its three option-group matrices.
      CriaMatrizArtistico(idCurso, 30, 15, 26, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 31, 504, 26, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 32, 505, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {1, 1})
      CriaMatrizArtistico(idCurso, 33, 506, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {1, 1})
      CriaMatrizArtistico(idCurso, 34, 319, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {1, 1})
      CriaMatrizArtistico(idCurso, 35, 507, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {1, 1})
      CriaMatrizArtistico(idCurso, 45, 12, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 46, 502, 28, 0, New List(Of Integer) From {16}, New List(Of Integer) From {176})
      CriaMatrizArtistico(idCurso, 47, 1006, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {1, 1, 1})


   End Sub

   Private Sub CursoSecundarioCantoGregoriano()
      ' Course 646 has 26 entries, giving 26 matrices and 61 distribution rows on a fresh run.
      Dim idCurso = CriaCursoArtistico("646", "Curso Secundário de Canto Gregoriano")

      CriaMatrizArtistico(idCurso, 1, 168, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 5})
      CriaMatrizArtistico(idCurso, 2, 13, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 3, 14, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 4, 15, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 5, 16, 22, 25, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 6, 13, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 7, 14, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 8, 15, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 9, 16, 22, 26, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 10, 13, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 11, 14, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 12, 15, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 13, 16, 22, 43, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 14, 185, 21, 0, New List(Of Integer) From {14, 15}, New List(Of Integer) From {4, 4})
      CriaMatrizArtistico(idCurso, 15, 20, 21, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {4, 4, 4})
      CriaMatrizArtistico(idCurso, 16, 216, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      CriaMatrizArtistico(idCurso, 17, 47, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 18, 312, 23, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      ' Subjects 314, 501 and 508 appear only in this course. Subject 49 with load 3 is shared
      ' with 644 and 645.
      CriaMatrizArtistico(idCurso, 28, 314, 24, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 29, 49, 24, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {3, 3, 3})
      CriaMatrizArtistico(idCurso, 30, 501, 24, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 31, 319, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {1, 1})
      CriaMatrizArtistico(idCurso, 32, 508, 26, 0, New List(Of Integer) From {15, 16}, New List(Of Integer) From {1, 1})
      CriaMatrizArtistico(idCurso, 42, 12, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {2, 2, 2})
      CriaMatrizArtistico(idCurso, 43, 502, 28, 0, New List(Of Integer) From {16}, New List(Of Integer) From {176})
      CriaMatrizArtistico(idCurso, 44, 1006, 27, 0, New List(Of Integer) From {14, 15, 16}, New List(Of Integer) From {1, 1, 1})


   End Sub

   ''' <summary>
   ''' Looks the course up by internal code and inserts it only when absent. It returns the new
   ''' primary key, or -1 when the course was already there. Every CriaMatrizArtistico call for the
   ''' course relies on that -1 to skip itself. The code is bound as a query parameter in both
   ''' lookups and in the insert.
   ''' </summary>
   Private Function CriaCursoArtistico(codInterno As String, nome As String) As Integer

      ' Only PK_Curso is selected. The first lookup uses just the row count, and the read-back
      ' after the insert uses the first column of the first row.
      Dim queryVerificaCurso As String = "SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno = @codInterno"
      ' The same query string is reused after the insert to fetch the key, so the lookup and the
      ' read-back always filter identically.
      Dim dtCurso As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, queryVerificaCurso, SQL.Parameter("codInterno", codInterno))


      ' A course with this internal code already exists, so -1 is returned. Every
      ' CriaMatrizArtistico call for it then exits at once, and a rerun adds nothing to that
      ' course, whatever its matrices hold.
      If dtCurso.Rows.Count > 0 Then
         Return -1
      End If

      ' Apart from Nome and Codigo_Interno, every column value is fixed in the text, for example
      ' FK_NivelEnsino 5, CursoOficial 1, FK_TipoAvaliacao 2 and AnoLectivoInicio 2007.
      ' FK_TipoAvaliacao 2 matches the value CriaDistribuicaoArtistico writes on each distribution
      ' row.
      Dim queryCriaCurso As String = "INSERT INTO C_Curso " &
                                     "(Nome, Abreviatura, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, " &
                                     "DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, " &
                                     "FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) " &
                                     "VALUES (@nome, '', 1, GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ', 'Decreto-Lei n.º 55/2018', 5, 1, 2, 0, @codInterno, '', 0, 2007, 0)"
      ' Every course is written with FK_Escola 1 and the decree text fixed in the query. The
      ' pkEscola given to Run does not reach this method.
      SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, queryCriaCurso, SQL.Parameter("nome", nome), New SqlParameter() {SQL.Parameter("codInterno", codInterno)})


      ' The new key is read back by internal code, so the code must belong to this course alone.
      ' Rows(0) is taken as the first match.
      dtCurso = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, queryVerificaCurso, SQL.Parameter("codInterno", codInterno))

      ' If the read-back finds no row, Rows(0) throws instead of returning a key, and the caller's
      ' matrix calls never run.
      Return CInt(dtCurso.Rows(0)(0))
   End Function

   ''' <summary>
   ''' For a course created in this run, writes one matrix row, then its component link, then one
   ''' distribution row per year, in that order. The distribution step needs the matrix key, and the
   ''' existence check needs the link.
   ''' </summary>
   Private Sub CriaMatrizArtistico(idCurso As Integer, ordem As Integer, idDisciplina As Integer, idComponente As Integer, idGrupo As Integer, nAnos As List(Of Integer), lCargas As List(Of Integer))

      ' -1 is the value CriaCursoArtistico returns when the course already existed.
      If idCurso = -1 Then
         Exit Sub
      End If

      ' A matrix counts as present only when its component link row also exists. Course, subject,
      ' option group and component together form the key. Subjects 13 to 16 appear once for each
      ' of groups 25, 26 and 43, and the group term keeps those rows apart. A rerun stops here,
      ' and distribution rows are only written after a fresh insert, so they are not duplicated
      ' either.
      Dim query = "SELECT PK_MatrizCurricular FROM C_MatrizCurricular  JOIN C_CorrespondenciaTipoDisciplinasSecundario ON PK_MatrizCurricular = Fk_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND FK_Disciplina = " & idDisciplina & " AND FK_GrupoOpcaoDisciplinar = " & idGrupo & " AND FK_TipoDisciplina = " & idComponente
      ' Values are concatenated into the SQL text, so no parameters are bound and SQL.EmptyParam
      ' fills the parameter slot. Every concatenated value here is an Integer argument.
      Dim dtMatriz = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, query, SQL.EmptyParam)

      If dtMatriz.Rows.Count > 0 Then
         Exit Sub
      End If

      ' Holds the Categoria literal, quotes included. It is spliced into the INSERT text as it
      ' stands.
      Dim query2 = ""
      ' Maps the component code to the Categoria text stored on the matrix: 21 and 22 give Geral,
      ' 23 and 24 Científica, 25 and 26 Técnica-Artística, and 27 and 28 an empty string. Any
      ' other code leaves query2 empty, so the INSERT below has nothing in the Categoria slot and
      ' fails as invalid SQL.
      Select Case idComponente
         Case 21, 22
            query2 = "'Geral'"
         Case 23, 24
            query2 = "'Científica'"
         Case 25, 26
            query2 = "'Técnica-Artística'"
         ' Components 27 and 28 store an empty string rather than NULL, so those matrix rows have
         ' Categoria ''.
         Case 27, 28
            query2 = "''"
      End Select

      ' CargaHorariaTotal is stored as 0. The load for each year lives only in the
      ' C_DistribuicaoCurricular rows written below.
      Dim queryMatriz = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, " &
                        "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, " &
                        "CargaHorariaTotal, MostraDisciplinaNaPauta, DisciplinaActiva, ComplementoCurricular) " &
                        "VALUES (" & idCurso & ", " & ordem & ", " & idDisciplina & ", " & query2 & ", '', " &
                        "GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ', " & idGrupo & ", 0, 1, 1, 0)"

      ' SubCategoria is written as '' and FK_GrupoOpcaoDisciplinar as idGrupo, so group 0 is
      ' stored as 0, not NULL. The read-back below filters on that same value.
      SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, queryMatriz, SQL.EmptyParam)
      ' The new row's key is read back as the highest PK for this course, subject and group. That
      ' is the row just inserted as long as keys grow and nothing else writes these rows in
      ' between. The component is not in this filter, but the check above has already ruled out an
      ' existing matrix for this component.
      dtMatriz = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT MAX(PK_MatrizCurricular) FROM C_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND FK_Disciplina = " & idDisciplina & " AND FK_GrupoOpcaoDisciplinar = " & idGrupo, SQL.EmptyParam)
      ' MAX returns one row even with no match, holding DBNull, and CInt of DBNull throws. A match
      ' is expected here because the insert has just run.
      Dim idMatriz = CInt(dtMatriz.Rows(0)(0))
      ' Links the matrix to its component. The existence check above joins through this row, so a
      ' later run finds the matrix only once this row is written.
      query = "INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina, CreatedOn, " &
              "CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & idMatriz & ", " & idComponente & ", GETDATE(), " &
              "'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ')"

      ' Fk_TipoDisciplina receives idComponente, the same value the existence check filters on
      ' through the join.
      SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, query, SQL.EmptyParam)

      ' Years and loads are paired by position, and the distribution Ordem is the 1-based
      ' position. For years {14, 15, 16} with loads {4, 4, 5} this writes year 14 with ordem 1 and
      ' load 4, year 15 with ordem 2 and load 4, and year 16 with ordem 3 and load 5. lCargas
      ' needs at least as many entries as nAnos, or lCargas(i - 1) throws
      ' ArgumentOutOfRangeException. Extra loads are ignored.
      Dim i As Integer = 1
      ' An empty nAnos would leave the matrix and its link in place with no distribution rows.
      ' Every call in this file passes at least one year.
      For Each item In nAnos
         CriaDistribuicaoArtistico(idMatriz, item, i, lCargas(i - 1))
         i += 1
      Next

   End Sub

   ''' <summary>
   ''' Inserts one yearly row for a matrix. FK_TipoAvaliacao is fixed at 2, the same value
   ''' CriaCursoArtistico writes on the course row.
   ''' </summary>
   Private Sub CriaDistribuicaoArtistico(idMatriz As Integer, idAno As Integer, ordem As Integer, carga As Integer)

      ' There is no existence check here. The caller only reaches this right after inserting a new
      ' matrix, and that is what keeps reruns from adding duplicate yearly rows. Each row gets
      ' FK_Escola 1.
      Dim queryCriaDistribuicao As String = "INSERT INTO C_DistribuicaoCurricular " &
                                  "(FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, " &
                                  "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) " &
                                  "VALUES (" & idMatriz & ", 1, " & idAno & ", " & ordem & ", 2, " &
                                  "GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ', " & carga & ")"

      ' Nothing is read back, since no caller needs the distribution row's key.
      SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, queryCriaDistribuicao, SQL.EmptyParam)

   End Sub

   ''' <summary>
   ''' Matches the numeric suffix of the class name.
   ''' </summary>
   Public Overrides Function Version() As String
      ' Returned as a literal rather than built from the class name. It is separate from
      ' CreatedOn, and both are fixed for the step.
      Return "2012.324"
   End Function

End Class

End Namespace
