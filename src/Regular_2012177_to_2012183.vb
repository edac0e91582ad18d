' Applies a series of versioned, one-off data changes to the INOVAR database: new disciplines,
' course curricula and their hour loads, two indexes and a correction of enrolment-line
' situations. Each class inherits RegularHelper and implements IUpdateBD. Its Run passes pkEscola
' unchanged to the base MotherRun, and its ChildRun holds the step's own SQL statements or helper
' calls. The shadowed Bd, CreatedOn and Version members give each step its target database, a
' fixed timestamp and a version string from 2012.177 to 2012.183. Some steps build on earlier
' ones: the course code 479 created in Regular_2012179 is the one renamed in Regular_2012180.
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data
Imports System.Collections.Generic

Namespace LorroTix

    ''' <summary>
    ''' Update step 2012.177: adds discipline 583, then re-points and renames curriculum matrix
    ''' categories for courses whose FK_NivelEnsino is 33, 34 or 35.
    ''' </summary>
    Friend Class Regular_2012177
        Inherits RegularHelper
        Implements IUpdateBD
        ''' <summary>
        ''' The two updates run in a fixed order. The first moves rows from discipline 581 to 583
        ''' and sets their Categoria to 'Estágio Formativo', which is not one of the values the
        ''' second update matches, so those rows never get the 'Formação ' prefix. Both statements
        ''' join C_Curso only to filter on FK_NivelEnsino.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Discipline 583 is created before the update that writes 583 into FK_Disciplina, so
            ' no matrix row is pointed at a discipline that has not been inserted yet.
            CriaDisciplina(583, "Estágio Formativo", "E.F.", "EF", 1, True)
            ' Stamps each changed row with By() and the server's getdate(). SubCategoria is
            ' cleared to an empty string, not to NULL.
            X(BD.INOVAR, "update C_MatrizCurricular set Categoria = 'Estágio Formativo', SubCategoria = '', FK_Disciplina = 583, ModifiedBy = '" & By() & "', ModifiedOn = getdate() from C_MatrizCurricular join C_Curso on FK_Curso = PK_Curso where FK_NivelEnsino in (33, 34, 35) and FK_Disciplina = 581", EmptyParam)
            ' Prefixes the category in place, so 'Geral' becomes 'Formação Geral'. The result no
            ' longer matches the IN list, so running the statement a second time changes no rows
            ' instead of producing 'Formação Formação Geral'.
            X(BD.INOVAR, "update C_MatrizCurricular set Categoria = 'Formação ' + Categoria , SubCategoria = '', ModifiedBy = '" & By() & "', ModifiedOn = getdate() from C_MatrizCurricular join C_Curso on FK_Curso = PK_Curso where FK_NivelEnsino in (33, 34, 35) and Categoria in ('Geral', 'Complementar', 'Vocacional')", EmptyParam)
        End Sub
        ''' <summary>
        ''' Version string of this step; each class in the document returns its own value, one step
        ''' above the previous class.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.177"
        End Function
        ''' <summary>
        ''' Shadows hides any base member named Bd. The value is reached through IUpdateBD.Bd, while
        ''' code holding a RegularHelper reference sees the base member instead. Every step here
        ''' returns BdItem.INOVAR.
        ''' </summary>
        Public Shadows ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.INOVAR
            End Get
        End Property
        ''' <summary>
        ''' Fixed creation timestamp exposed through IUpdateBD.CreatedOn. Like Bd, it shadows the
        ''' base member, so only callers going through the interface see this value.
        ''' </summary>
        Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 8, 26, 16, 16, 0)
            End Get
        End Property
        ''' <summary>
        ''' Interface entry point: forwards pkEscola unchanged to the base MotherRun, so every step
        ''' goes through the same base routine.
        ''' </summary>
        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
    End Class


    ''' <summary>
    ''' Update step 2012.178: adds four disciplines (584 to 587) and, for course codes 473 to 477,
    ''' creates each CEF curriculum together with its matrix rows.
    ''' </summary>
    Friend Class Regular_2012178
        Inherits RegularHelper
        Implements IUpdateBD
        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The disciplines are created first because every curriculum block below uses 584 to
            ' 587 in its technological component.
            CriaDisciplina(584, "Trabalhos Oficinais – Serralharia Civil", "T.O.S.C.", "TOSC", 1, True)
            CriaDisciplina(585, "Montagem e Reparação de Estruturas Metálicas com Perfis", "M.R.E.M.P.", "MREMP", 1, True)
            CriaDisciplina(586, "Montagem e Reparação de Estruturas Metálicas com Tubos e Chapas", "M.R.E.M.T.C.", "MREMTC", 1, True)
            CriaDisciplina(587, "Trabalhos em Chapa Fina / Caixilharia de Alumínio", "T.C.F.C.A.", "TCFCA", 1, True)

            ' Matrix rows are written only when CriaCurriculosCEF returns True; on False the block
            ' is skipped and the step moves on to the next course code. All five calls pass the
            ' same names, 11, 521311 and reference text. They differ in the course code (473 to
            ' 477), the value after it (14, 15, 16, 17, 27) and, for 477 only, 2 instead of 1.
            If (CriaCurriculosCEF("Fabricação e Montagem de Estruturas Metálicas (Serralharia Civil)", "Serralheiro/a de Construções de Estruturas Metálicas (Serralheiro/a Civil)", 11, 473, 14, 521311, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                ' A fresh empty list is made for each block. The same instance goes to every
                ' CriaMatrizEDistribuicaoCurricular call in that block and to no call in any other
                ' block.
                Dim oIt As New List(Of Double)
                ' Arguments in order: course code, discipline, option group, component,
                ' subcategory, hours, the shared list and 0. In each block only disciplines 13 to
                ' 16 pass group 21; every other row passes 0.
                CriaMatrizEDistribuicaoCurricular(473, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 65, 0, "Cientifica", "Ciências Aplicadas", 190, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 66, 0, "Cientifica", "Ciências Aplicadas", 98, oIt, 0)
                ' The technological rows are identical in all five blocks: 330 + 210 + 180 + 255 =
                ' 975 hours for disciplines 584 to 587. Only the sociocultural and scientific
                ' hours change between course codes.
                CriaMatrizEDistribuicaoCurricular(473, 584, 0, "Tecnológica", "Tecnologias Específicas", 330, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 585, 0, "Tecnológica", "Tecnologias Específicas", 210, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 586, 0, "Tecnológica", "Tecnologias Específicas", 180, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(473, 587, 0, "Tecnológica", "Tecnologias Específicas", 255, oIt, 0)
            End If
            If (CriaCurriculosCEF("Fabricação e Montagem de Estruturas Metálicas (Serralharia Civil)", "Serralheiro/a de Construções de Estruturas Metálicas (Serralheiro/a Civil)", 11, 474, 15, 521311, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                Dim oIt As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(474, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 65, 0, "Cientifica", "Ciências Aplicadas", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 66, 0, "Cientifica", "Ciências Aplicadas", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 584, 0, "Tecnológica", "Tecnologias Específicas", 330, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 585, 0, "Tecnológica", "Tecnologias Específicas", 210, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 586, 0, "Tecnológica", "Tecnologias Específicas", 180, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(474, 587, 0, "Tecnológica", "Tecnologias Específicas", 255, oIt, 0)
            End If
            If (CriaCurriculosCEF("Fabricação e Montagem de Estruturas Metálicas (Serralharia Civil)", "Serralheiro/a de Construções de Estruturas Metálicas (Serralheiro/a Civil)", 11, 475, 16, 521311, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                Dim oIt As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(475, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 65, 0, "Cientifica", "Ciências Aplicadas", 210, oIt, 0)
                ' From course code 475 onward, the second scientific discipline is 431 instead of
                ' 66.
                CriaMatrizEDistribuicaoCurricular(475, 431, 0, "Cientifica", "Ciências Aplicadas", 123, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 584, 0, "Tecnológica", "Tecnologias Específicas", 330, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 585, 0, "Tecnológica", "Tecnologias Específicas", 210, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 586, 0, "Tecnológica", "Tecnologias Específicas", 180, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(475, 587, 0, "Tecnológica", "Tecnologias Específicas", 255, oIt, 0)
            End If
            If (CriaCurriculosCEF("Fabricação e Montagem de Estruturas Metálicas (Serralharia Civil)", "Serralheiro/a de Construções de Estruturas Metálicas (Serralheiro/a Civil)", 11, 476, 17, 521311, 1, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                Dim oIt As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(476, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 65, 0, "Cientifica", "Ciências Aplicadas", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 431, 0, "Cientifica", "Ciências Aplicadas", 21, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 584, 0, "Tecnológica", "Tecnologias Específicas", 330, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 585, 0, "Tecnológica", "Tecnologias Específicas", 210, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 586, 0, "Tecnológica", "Tecnologias Específicas", 180, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(476, 587, 0, "Tecnológica", "Tecnologias Específicas", 255, oIt, 0)
            End If
            If (CriaCurriculosCEF("Fabricação e Montagem de Estruturas Metálicas (Serralharia Civil)", "Serralheiro/a de Construções de Estruturas Metálicas (Serralheiro/a Civil)", 11, 477, 27, 521311, 2, 0, True, "Despacho Conjunto Nº 453/2004")) Then
                Dim oIt As New List(Of Double)
                ' Course code 477 differs in its sociocultural rows. Discipline 168 takes the
                ' place of 4, discipline 340 appears under 'Cidadania e Sociedade', discipline 71
                ' moves into that subcategory, and 72 is absent.
                CriaMatrizEDistribuicaoCurricular(477, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 65, 0, "Cientifica", "Ciências Aplicadas", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 431, 0, "Cientifica", "Ciências Aplicadas", 45, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 584, 0, "Tecnológica", "Tecnologias Específicas", 330, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 585, 0, "Tecnológica", "Tecnologias Específicas", 210, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 586, 0, "Tecnológica", "Tecnologias Específicas", 180, oIt, 0)
                CriaMatrizEDistribuicaoCurricular(477, 587, 0, "Tecnológica", "Tecnologias Específicas", 255, oIt, 0)
            End If
        End Sub
        Public Overrides Function Version() As String
            Return "2012.178"
        End Function
        Public Shadows ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.INOVAR
            End Get
        End Property
        Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 8, 29, 11, 31, 0)
            End Get
        End Property
        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
    End Class

    ''' <summary>
    ''' Update step 2012.179: creates two secondary courses (codes 478 and 479) and four
    ''' disciplines. Through CriaMatriz, it then writes each course's matrix rows, type links and
    ''' per-year distribution rows.
    ''' </summary>
    Friend Class Regular_2012179
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' pkCurso first holds the key returned for code 478 and is later reassigned for 479. Each
        ''' CriaMatriz call therefore writes to whichever course was created most recently above it.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim pkCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Educação Social (2009)", "", 478)

            ' Disciplines 588 to 591 are inserted before any CriaMatriz call that uses them. 588
            ' and 589 appear in both courses; 590 and 591 appear only in the second.
            CriaDisciplina(588, "Expressão Plástica", "Exp. Plás.", "E.P.", 1, True)
            CriaDisciplina(589, "Direito Social", "D. Soc.", "D.S.", 1, True)
            CriaDisciplina(590, "Prestação de Cuidados Humanos Básicos", "P. C. H. Básicos", "P.C.H.B", 1, True)
            CriaDisciplina(591, "Higiene e Segurança Alimentar", "H. S. Alimentar", "H.S.A.", 1, True)

            ' Arguments: course, discipline, option group, category, total hours, order, hours for
            ' each of three years, and the type key stored in
            ' C_CorrespondenciaTipoDisciplinasSecundario. Each order value is unique within a
            ' course, and CriaMatriz relies on that to read back the new row.
            CriaMatriz(pkCurso, 168, 0, "Geral", 6, 1, New Integer() {2, 2, 2}, 8)
            CriaMatriz(pkCurso, 185, 0, "Geral", 2, 2, New Integer() {2, 2, 0}, 8)
            ' Disciplines 13 to 16 appear twice, once with group 25 and once with 26, and each
            ' entry has its own order value. The read-back in CriaMatriz, which does not filter on
            ' group, still finds a single row.
            CriaMatriz(pkCurso, 13, 25, "Geral", 2, 3, New Integer() {2, 2, 0}, 9)
            CriaMatriz(pkCurso, 14, 25, "Geral", 2, 4, New Integer() {2, 2, 0}, 9)
            CriaMatriz(pkCurso, 15, 25, "Geral", 2, 5, New Integer() {2, 2, 0}, 9)
            CriaMatriz(pkCurso, 16, 25, "Geral", 2, 6, New Integer() {2, 2, 0}, 9)
            CriaMatriz(pkCurso, 13, 26, "Geral", 2, 7, New Integer() {2, 2, 0}, 9)
            CriaMatriz(pkCurso, 14, 26, "Geral", 2, 8, New Integer() {2, 2, 0}, 9)
            CriaMatriz(pkCurso, 15, 26, "Geral", 2, 9, New Integer() {2, 2, 0}, 9)
            CriaMatriz(pkCurso, 16, 26, "Geral", 2, 10, New Integer() {2, 2, 0}, 9)
            CriaMatriz(pkCurso, 20, 0, "Geral", 6, 11, New Integer() {2, 2, 2}, 8)
            CriaMatriz(pkCurso, 12, 0, "Geral", 3, 12, New Integer() {1, 1, 1}, 15)
            CriaMatriz(pkCurso, 229, 0, "Científica", 6, 13, New Integer() {2, 2, 2}, 10)
            CriaMatriz(pkCurso, 230, 0, "Científica", 4, 14, New Integer() {2, 2, 0}, 10)
            CriaMatriz(pkCurso, 231, 0, "Tecnológica", 2, 15, New Integer() {1, 1, 0}, 11)
            CriaMatriz(pkCurso, 39, 0, "Tecnológica", 1, 16, New Integer() {1, 1, 1}, 11)
            CriaMatriz(pkCurso, 588, 0, "Tecnológica", 1, 17, New Integer() {1, 1, 1}, 11)
            CriaMatriz(pkCurso, 526, 0, "Tecnológica", 1, 18, New Integer() {1, 1, 1}, 11)
            CriaMatriz(pkCurso, 233, 0, "Tecnológica", 4, 19, New Integer() {2, 2, 0}, 11)
            ' These arrays place hours in a single year. {1, 0, 0}, {0, 1, 0} and {0, 0, 1} each
            ' produce one distribution row, for year keys 14, 15 and 16 respectively.
            CriaMatriz(pkCurso, 380, 0, "Tecnológica", 1, 20, New Integer() {1, 0, 0}, 11)
            CriaMatriz(pkCurso, 207, 0, "Tecnológica", 1, 21, New Integer() {0, 1, 0}, 11)
            CriaMatriz(pkCurso, 589, 0, "Tecnológica", 1, 22, New Integer() {0, 0, 1}, 11)
            ' Total and per-year values are both 120 because the whole load falls in the third
            ' year; CriaMatriz stores the two separately.
            CriaMatriz(pkCurso, 235, 0, "Tecnológica", 120, 23, New Integer() {0, 0, 120}, 11)
            CriaMatriz(pkCurso, 227, 0, "Tecnológica", 27, 24, New Integer() {0, 0, 27}, 13)
            CriaMatriz(pkCurso, 228, 0, "Tecnológica", 160, 25, New Integer() {0, 0, 160}, 14)

            pkCurso = CriaCursoSecundario("Curso Tecnológico de Educação Social (2013)", "", 479)
            ' The 2013 course adds a third group (43) for disciplines 13 to 16. Its order values
            ' start at 1 and then jump to 3, skipping 2.
            CriaMatriz(pkCurso, 168, 0, "Geral", 11, 1, New Integer() {4, 4, 3}, 8)
            CriaMatriz(pkCurso, 13, 25, "Geral", 6, 3, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 14, 25, "Geral", 6, 4, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 15, 25, "Geral", 6, 5, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 16, 25, "Geral", 6, 6, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 13, 26, "Geral", 6, 7, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 14, 26, "Geral", 6, 8, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 15, 26, "Geral", 6, 9, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 16, 26, "Geral", 6, 10, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 13, 43, "Geral", 6, 11, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 14, 43, "Geral", 6, 12, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 15, 43, "Geral", 6, 13, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 16, 43, "Geral", 6, 14, New Integer() {3, 3, 0}, 9)
            CriaMatriz(pkCurso, 185, 0, "Geral", 6, 15, New Integer() {3, 3, 0}, 8)
            CriaMatriz(pkCurso, 20, 0, "Geral", 6, 16, New Integer() {2, 2, 2}, 8)
            CriaMatriz(pkCurso, 12, 0, "Geral", 3, 17, New Integer() {1, 1, 1}, 15)
            CriaMatriz(pkCurso, 203, 0, "Científica", 7, 18, New Integer() {4, 3, 0}, 10)
            CriaMatriz(pkCurso, 30, 0, "Científica", 7, 19, New Integer() {4, 3, 0}, 10)
            CriaMatriz(pkCurso, 208, 0, "Científica", 8, 20, New Integer() {3, 3, 2}, 10)
            CriaMatriz(pkCurso, 231, 0, "Tecnológica", 4, 21, New Integer() {2, 2, 0}, 11)
            CriaMatriz(pkCurso, 590, 0, "Tecnológica", 2, 22, New Integer() {0, 0, 2}, 11)
            ' {2, 2, 1} produces three distribution rows, for year keys 14 to 16 with ordem 1 to
            ' 3, and the total of 5 equals their sum.
            CriaMatriz(pkCurso, 39, 0, "Tecnológica", 5, 23, New Integer() {2, 2, 1}, 11)
            CriaMatriz(pkCurso, 588, 0, "Tecnológica", 5, 24, New Integer() {2, 2, 1}, 11)
            CriaMatriz(pkCurso, 526, 0, "Tecnológica", 5, 25, New Integer() {2, 2, 1}, 11)
            CriaMatriz(pkCurso, 233, 0, "Tecnológica", 6, 26, New Integer() {3, 3, 0}, 11)
            CriaMatriz(pkCurso, 449, 0, "Tecnológica", 6, 27, New Integer() {3, 3, 0}, 11)
            CriaMatriz(pkCurso, 589, 0, "Tecnológica", 2, 28, New Integer() {0, 0, 2}, 11)
            CriaMatriz(pkCurso, 380, 0, "Tecnológica", 2, 29, New Integer() {2, 0, 0}, 11)
            ' The total (12) and the per-year array ({0, 0, 2}) are written to different tables
            ' and are not compared, so each is stored exactly as given.
            CriaMatriz(pkCurso, 591, 0, "Tecnológica", 12, 30, New Integer() {0, 0, 2}, 11)
            CriaMatriz(pkCurso, 235, 0, "Tecnológica", 6, 31, New Integer() {0, 0, 6}, 11)
            CriaMatriz(pkCurso, 227, 0, "Tecnológica", 1, 32, New Integer() {0, 0, 1}, 13)
            CriaMatriz(pkCurso, 502, 0, "Tecnológica", 1, 33, New Integer() {0, 0, 1}, 14)
        End Sub

        ''' <summary>
        ''' Writes one curriculum matrix row, one type link, and one distribution row for each
        ''' non-zero year load. The steps must run in this order because the second and third
        ''' inserts need the key produced by the first.
        ''' </summary>
        Private Sub CriaMatriz(idCurso As Integer, idDisciplina As Integer, idGrupo As Integer, componente As String, carga As Integer, ordem As Integer, lAnos As IEnumerable(Of Integer), idTipo As Integer)
            ' Values are concatenated into the SQL text. The three flag columns are fixed at 1, 1
            ' and 0, and the option group and total hours are stored as passed.
            X(BD.INOVAR, "insert into c_matrizcurricular (FK_Curso, ordem, FK_Disciplina, Categoria, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, MostraDisciplinaNaPauta, DisciplinaActiva, ComplementoCurricular) " &
                 " values (" & idCurso & ", " & ordem & ", " & idDisciplina & ", '" & componente & "', " & idGrupo & ", " & carga & ", 1, 1, 0)", EmptyParam)
            ' Reads back the key just inserted by matching course, discipline and order. FirstCell
            ' takes the first cell, so if an older row with the same three values exists, the key
            ' returned may belong to that row instead.
            Dim idMatr As Integer = Q(BD.INOVAR, "select pk_matrizcurricular from c_matrizcurricular where fk_curso = " & idCurso & " and fk_disciplina = " & idDisciplina &
                                       " and ordem = " & ordem, EmptyParam).FirstCell(Of Integer)(0)
            ' Links the matrix row to its discipline type; each call adds exactly one
            ' correspondence row.
            X(BD.INOVAR, "insert into C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina) " &
                 " values (" & idMatr & ", " & idTipo & ")", EmptyParam)

            ' ordDist numbers only the rows actually inserted, while pkAno advances for every
            ' entry, zero or not.
            Dim ordDist As Integer = 1
            ' The first entry of lAnos maps to year key 14 and each later entry to the next key.
            ' Example: {0, 0, 2} skips 14 and 15 and inserts one row for year 16 with ordem 1 and
            ' 2 hours. {2, 2, 0} inserts years 14 and 15 with ordem 1 and 2.
            Dim pkAno As Integer = 14
            For Each cargaAno As Integer In lAnos
                ' A zero load creates no distribution row but still uses up a year key. An empty
                ' lAnos leaves the matrix row with no distribution rows at all.
                If cargaAno = 0 Then
                    pkAno += 1
                Else
                    ' School key 1 and evaluation type 2 are fixed for every row, whatever the
                    ' caller passes.
                    Q(BD.INOVAR, "insert into c_distribuicaocurricular (fk_matrizcurricular, fk_escola, fk_ano, ordem, fk_tipoavaliacao, cargahoraria) values (" & idMatr & ", 1, " & pkAno & ", " & ordDist & ", 2, " & cargaAno & ")", EmptyParam)
                    ordDist += 1
                    pkAno += 1
                End If
            Next

        End Sub

        Public Overrides Function Version() As String
            Return "2012.179"
        End Function
        Public Shadows ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.INOVAR
            End Get
        End Property
        Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 9, 8, 11, 31, 0)
            End Get
        End Property
        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
    End Class

    ''' <summary>
    ''' Update step 2012.180: renames the course whose Codigo_Interno is 479, the same value passed
    ''' to CriaCursoSecundario for the second course in Regular_2012179.
    ''' </summary>
    Friend Class Regular_2012180
        Inherits RegularHelper
        Implements IUpdateBD
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Only Nome changes, so matrix rows linked through the course key stay attached. If no
            ' course has this code, the update affects zero rows and raises no error.
            X(BD.INOVAR, "UPDATE C_Curso SET Nome = 'Curso Científico-Tecnológico de Educação Social (2013)' WHERE Codigo_Interno = 479", EmptyParam)
        End Sub
        Public Overrides Function Version() As String
            Return "2012.180"
        End Function
        Public Shadows ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.INOVAR
            End Get
        End Property
        Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 9, 10, 17, 30, 0)
            End Get
        End Property
        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
    End Class

    ''' <summary>
    ''' Update step 2012.181: sets the hour load of disciplines 186 and 203 to 7 in course code 278.
    ''' </summary>
    Friend Class Regular_2012181
        Inherits RegularHelper
        Implements IUpdateBD
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The joins run from course to matrix row to distribution rows, so every year and
            ' school row for those disciplines becomes 7. This applies only where the course has
            ' Codigo_Interno 278 and CursoOficial = 1; courses with that code but another
            ' CursoOficial value are left unchanged.
            X(BD.INOVAR, "update C_DistribuicaoCurricular" &
                 " set CargaHoraria = 7" &
                 " from C_Curso" &
                 " join C_MatrizCurricular on PK_Curso = FK_Curso" &
                 " join C_DistribuicaoCurricular on PK_MatrizCurricular = FK_MatrizCurricular" &
                 " where Codigo_Interno = 278" &
                 " and FK_Disciplina in (186, 203)" &
                 " and CursoOficial = 1", EmptyParam)

        End Sub
        Public Overrides Function Version() As String
            Return "2012.181"
        End Function
        Public Shadows ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.INOVAR
            End Get
        End Property
        Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 9, 24, 10, 0, 0)
            End Get
        End Property
        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
    End Class

    ''' <summary>
    ''' Update step 2012.182: adds two nonclustered indexes to enrolment tables in the dbo schema.
    ''' </summary>
    Friend Class Regular_2012182
        Inherits RegularHelper
        Implements IUpdateBD
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Any exception from either statement is caught and discarded, so the step completes
            ' even when an index cannot be created, for example because it already exists. If the
            ' first statement throws, the second is never attempted.
            Try
                ' Keyed on (FK_Matricula, FK_OfertaTurno), with the INCLUDE columns stored at the
                ' index leaf. A lookup by those two keys can then return the line key, situation
                ' and situation date without reading the base table.
                X(BD.INOVAR, "CREATE NONCLUSTERED INDEX [<IndexLinhaMatricula_Matricula_OfTurno, sysname,>] ON [dbo].[M_LinhaMatricula] ([FK_Matricula],[FK_OfertaTurno]) INCLUDE ([PK_LinhaMatricula],[FK_SituacaoMatricula],[DataSituacao])", EmptyParam)
                ' Keyed on FK_LinhaMatricula and covering FK_Alinea1Periodo and Nota1P, for grade
                ' lookups by enrolment line.
                X(BD.INOVAR, "CREATE NONCLUSTERED INDEX [<IndexLinhaMatriculaNotas_LinhaM, sysname,>] ON [dbo].[M_LinhaMatriculaNotas] ([FK_LinhaMatricula]) INCLUDE ([FK_Alinea1Periodo],[Nota1P])", EmptyParam)
            Catch ex As Exception
            End Try
        End Sub
        Public Overrides Function Version() As String
            Return "2012.182"
        End Function
        Public Shadows ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.INOVAR
            End Get
        End Property
        Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 9, 25, 15, 47, 0)
            End Get
        End Property
        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
    End Class

    ''' <summary>
    ''' Update step 2012.183: sets enrolment lines to FK_SituacaoMatricula 1 for enrolments with
    ''' AnoLectivo below 2012, FK_Ano 5 to 8, and no first, second or third period grade.
    ''' </summary>
    Friend Class Regular_2012183
        Inherits RegularHelper
        Implements IUpdateBD
        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The inner query picks enrolments through any line whose three grades are all empty
            ' strings or NULL. The left join lets a line with no grade row qualify, because its
            ' grade columns come back NULL. The IN on FK_Matricula then updates every line of a
            ' selected enrolment. Example: an enrolment with two lines, one without a grade row
            ' and one with Nota1P filled, is picked through the first line, and both lines get
            ' situation 1.
            X(BD.INOVAR, "update M_LinhaMatricula set FK_SituacaoMatricula = 1 " &
                 "where FK_Matricula in ( " &
                 "select PK_Matricula from " &
                 " (select PK_Matricula,  FK_SituacaoDaMatricula, FK_SituacaoMatricula from M_Turma " &
                 "join M_Matricula on PK_Turma = FK_Turma " &
                 "join M_LinhaMatricula on PK_Matricula = FK_Matricula " &
                 "left join M_LinhaMatriculaNotas on PK_LinhaMatricula = FK_LinhaMatricula " &
                 "where AnoLectivo < 2012 and FK_Ano in (5, 6, 7, 8)  and (Nota1P = '' or Nota1P is null) and (Nota2P = '' or Nota2P is null) and (Nota3P = '' or Nota3P is null) " &
                 "group by PK_Matricula, FK_SituacaoDaMatricula, FK_SituacaoMatricula) as q " &
                 "group by PK_Matricula, FK_SituacaoDaMatricula, FK_SituacaoMatricula " &
                 "having count(q.PK_Matricula) = 1)", EmptyParam)

        End Sub
        Public Overrides Function Version() As String
            Return "2012.183"
        End Function
        Public Shadows ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.INOVAR
            End Get
        End Property
        Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 9, 26, 15, 47, 0)
            End Get
        End Property
        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
    End Class

End Namespace
