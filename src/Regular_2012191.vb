' Defines one database update step that looks up three option-group keys by designation and then
' creates up to five secondary courses, each with its subject matrices and one distribution row
' per matrix. Run passes the school key to the inherited MotherRun, and the course-building work
' sits in the ChildRun override. Inside ChildRun the three group keys are read first because the
' language-bound matrices take them as their last argument. Each course key returned by
' CriaCursoSecundario goes into every CriaMatrizSecundario call of that course, and each matrix
' key goes into exactly one CriaDistribuicaoSec call. A course that VerificaSeCursoExiste reports
' as present is skipped as a whole, and a closing UPDATE stamps all five course codes whichever
' blocks ran.
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Inherits RegularHelper, from which every creation helper used below comes, and implements
''' IUpdateBD through Bd, CreatedOn and Run; ChildRun and Version override base members.
''' </summary>
Friend Class Regular_2012191
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Reports the database target this step belongs to. It answers BdItem.regular, the same target
    ''' the closing UPDATE writes to, while the group-key lookups in ChildRun read from
    ''' BdItem.escola.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A new DateTime is built from the same constant parts on each call, so the value
            ' never depends on when the step runs or on the machine clock.
            Return New DateTime(2014, 12, 3, 19, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Entry point required by IUpdateBD. The school key goes unchanged to the inherited MotherRun.
    ''' ChildRun also receives a pkEscola parameter but never reads it, and none of its calls is
    ''' given that key.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Works in three phases that must keep this order: read the three group keys, run the five
    ''' guarded course blocks, then run the UPDATE. The blocks depend on the keys, so a failure in
    ''' any lookup ends the method before any course is touched. A failure inside a block leaves the
    ''' earlier blocks' rows in place.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' {0} is filled by String.Format with a literal designation, so the text goes straight
        ' into the SQL rather than being bound as a parameter. This works because none of the
        ' three designations contains a quote character. A designation with an apostrophe would
        ' end the string literal early and break the statement.
        Dim sqlIDGrupo = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"

        Dim sql1 = String.Format(sqlIDGrupo, "Língua Estrangeira I")
        ' Takes the first column of the first returned row as the key of the first group. If the
        ' designation matches no row, indexing Rows(0) fails and the method stops here. If several
        ' rows match, whichever comes back first is used. CInt also throws when that column holds
        ' DBNull.
        Dim Lingua1 = CInt(SQL.Q([Shared].BdItem.escola, sql1, SQL.EmptyParam).Rows(0)(0))

        sql1 = String.Format(sqlIDGrupo, "Língua Estrangeira II")
        ' The second group key is used by every course: four general-component matrices per course
        ' carry it, and in courses 482 to 485 it also tags specific-component matrices.
        Dim Lingua2 = CInt(SQL.Q([Shared].BdItem.escola, sql1, SQL.EmptyParam).Rows(0)(0))

        sql1 = String.Format(sqlIDGrupo, "Língua Estrangeira III")
        ' The third group key is read even though the first course block never uses it. Courses
        ' 482, 483 and 484 pass it to their second set of language-bound matrices. Reading all
        ' three up front means a missing designation stops the run before any block starts.
        Dim Lingua3 = CInt(SQL.Q([Shared].BdItem.escola, sql1, SQL.EmptyParam).Rows(0)(0))

        'Curso Científico-Humanístico de Ciências e Tecnologias
        If Not Me.VerificaSeCursoExiste(481) Then
            ' Everything down to the matching End If runs only when VerificaSeCursoExiste(481) is
            ' False. Matrices and distributions are therefore created only together with a new
            ' course and are never added to one that already exists. The same value 481 is the
            ' last argument here and appears in the UPDATE list at the end, so the three places
            ' change together.
            Dim pkCurso As Integer = Me.CriaCursoSecundario("Curso de Ciências e Tecnologias", "DEC. LEI Nº74/2004", 481)

            'Componente de Formação Geral
            Dim pkMatriz1 = Me.CriaMatrizSecundario(pkCurso, 168, 1, "Geral", 6, 0)

            'Formação cientifica
            Dim pkMatriz2 = Me.CriaMatrizSecundario(pkCurso, 13, 2, "Geral", 4, Lingua1) 'Portugues
            Dim pkMatriz3 = Me.CriaMatrizSecundario(pkCurso, 14, 3, "Geral", 4, Lingua1) 'Matematica
            Dim pkMatriz4 = Me.CriaMatrizSecundario(pkCurso, 15, 4, "Geral", 4, Lingua1) 'Filosofia
            Dim pkMatriz5 = Me.CriaMatrizSecundario(pkCurso, 16, 5, "Geral", 4, Lingua1) 'Ingles

            ' These four repeat second arguments 13 to 16 from the previous four, with the second
            ' group key in place of the first. Counters continue at 6 to 9, and the last argument
            ' is what tells each pair apart.
            Dim pkMatriz6 = Me.CriaMatrizSecundario(pkCurso, 13, 6, "Geral", 4, Lingua2) 'Portugues
            Dim pkMatriz7 = Me.CriaMatrizSecundario(pkCurso, 14, 7, "Geral", 4, Lingua2) 'Matematica
            Dim pkMatriz8 = Me.CriaMatrizSecundario(pkCurso, 15, 8, "Geral", 4, Lingua2) 'Filosofia
            Dim pkMatriz9 = Me.CriaMatrizSecundario(pkCurso, 16, 9, "Geral", 4, Lingua2) 'Ingles

            ' Variable names skip pkMatriz10 while the counter argument runs on from 9 to 10. From
            ' here on a variable's suffix is no guide to its counter; the third argument in the
            ' call is the real sequence.
            Dim pkMatriz11 = Me.CriaMatrizSecundario(pkCurso, 185, 10, "Geral", 4, 0) 'Cultura
            Dim pkMatriz12 = Me.CriaMatrizSecundario(pkCurso, 20, 11, "Geral", 6, 0) 'Tic
            Dim pkMatriz13 = Me.CriaMatrizSecundario(pkCurso, 220, 12, "Geral", 2, 0) 'Religiao

            ' Each call takes the key returned by one matrix call above, so it must stay after
            ' that matrix is created. The second argument is False in every distribution call in
            ' this file. This twelve-call general pattern is repeated argument for argument in all
            ' five courses.
            Call Me.CriaDistribuicaoSec(pkMatriz1, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz2, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz3, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz4, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz5, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz6, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz7, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz8, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz9, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz11, False, 1, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz12, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz13, False, 1, 2, 0, 0)

            'Componentes especificas
            Dim pkMatriz14 = Me.CriaMatrizSecundario(pkCurso, 202, 13, "Específica", 9, 0) 'Física e Química A (13-15)
            ' The specific component of every course opens with a matrix whose fifth argument is 9
            ' and whose distribution passes 3 in all four integer slots.
            Call Me.CriaDistribuicaoSec(pkMatriz14, False, 3, 3, 3, 3)

            Dim pkMatriz15 = Me.CriaMatrizSecundario(pkCurso, 186, 14, "Específica", 6, 0) 'Biologia e Geologia (13-15)
            Dim pkMatriz16 = Me.CriaMatrizSecundario(pkCurso, 203, 15, "Específica", 6, 0) 'Matematica A (13-15)
            Dim pkMatriz17 = Me.CriaMatrizSecundario(pkCurso, 189, 16, "Específica", 6, 0) 'Desenho A (10-11-12)
            Dim pkMatriz18 = Me.CriaMatrizSecundario(pkCurso, 193, 17, "Específica", 6, 0) 'Matrizes H (13)
            ' pkMatriz23 carries counter 18 and sits between pkMatriz18 and pkMatriz19. Variable
            ' order here does not follow counter order, so go by the third argument when inserting
            ' rows.
            Dim pkMatriz23 = Me.CriaMatrizSecundario(pkCurso, 204, 18, "Específica", 6, 0) 'Quimica H (15)

            Call Me.CriaDistribuicaoSec(pkMatriz15, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz16, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz17, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz18, False, 4, 0, 3, 3)
            ' Distribution calls may be grouped after a batch of matrices like this. The only
            ' ordering rule is that each call follows the creation of the matrix whose key it
            ' receives.
            Call Me.CriaDistribuicaoSec(pkMatriz23, False, 4, 0, 3, 3)

            Dim pkMatriz19 = Me.CriaMatrizSecundario(pkCurso, 187, 19, "Específica", 3, 0) 'Geometria Descritiva A (10)
            Dim pkMatriz20 = Me.CriaMatrizSecundario(pkCurso, 190, 20, "Específica", 3, 0) 'Fisica
            Dim pkMatriz21 = Me.CriaMatrizSecundario(pkCurso, 191, 21, "Específica", 3, 0) 'Quimica
            Dim pkMatriz22 = Me.CriaMatrizSecundario(pkCurso, 188, 22, "Específica", 3, 0) 'Geometria Descritiva A
            Dim pkMatriz24 = Me.CriaMatrizSecundario(pkCurso, 195, 23, "Específica", 3, 0) 'Mecanica
            Dim pkMatriz25 = Me.CriaMatrizSecundario(pkCurso, 194, 24, "Específica", 3, 0) 'Fisica e Quimica
            Dim pkMatriz26 = Me.CriaMatrizSecundario(pkCurso, 201, 25, "Específica", 3, 0) 'Matematica Aplicada

            ' Every row in this group of seven options uses the same distribution arguments, 5, 0,
            ' 0, 3. Counters run 19 to 25 while the names run pkMatriz19 to 22 and then 24 to 26.
            Call Me.CriaDistribuicaoSec(pkMatriz19, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz20, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz21, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz22, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz24, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz25, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz26, False, 5, 0, 0, 3)

            'Trabalho/Estagio
            Dim pkMatriz30 = Me.CriaMatrizSecundario(pkCurso, 9, 26, "Específica", 3, 0) 'Trabalho/Estagio
            Dim pkMatriz31 = Me.CriaMatrizSecundario(pkCurso, 12, 27, "Específica", 3, 0) 'Artes Visuais

            ' The last two rows of each course use second arguments 9 and 12 with distributions
            ' (1, 0, 0, 2) and (1, 1, 1, 1) in all five courses. Only their counters differ, along
            ' with the fifth argument of the first row, which is 3 in courses 481 and 485 and 2 in
            ' the others.
            Call Me.CriaDistribuicaoSec(pkMatriz30, False, 1, 0, 0, 2)
            ' Worked count for course 481: 12 general matrices (counters 1 to 12), then 1, 5, 7
            ' and 2 specific ones (counters 13 to 27). That makes 27 matrices and 27 distribution
            ' calls, one per key.
            Call Me.CriaDistribuicaoSec(pkMatriz31, False, 1, 1, 1, 1)

        End If

        'Curso Científico-Humanístico de Ciências Sociais e Humanas
        If Not Me.VerificaSeCursoExiste(482) Then
            ' Same guarded pattern as course 481, keyed by 482, which is also in the final UPDATE
            ' list. Its general component, counters 1 to 12, repeats the first course's calls
            ' exactly.
            Dim pkCurso As Integer = Me.CriaCursoSecundario("Curso de Ciências Sociais e Humanas", "DEC. LEI Nº74/2004", 482)

            'Componente de Formação Geral
            Dim pkMatriz1 = Me.CriaMatrizSecundario(pkCurso, 168, 1, "Geral", 6, 0)

            'Formação cientifica
            Dim pkMatriz2 = Me.CriaMatrizSecundario(pkCurso, 13, 2, "Geral", 4, Lingua1) 'Portugues
            Dim pkMatriz3 = Me.CriaMatrizSecundario(pkCurso, 14, 3, "Geral", 4, Lingua1) 'Matematica
            Dim pkMatriz4 = Me.CriaMatrizSecundario(pkCurso, 15, 4, "Geral", 4, Lingua1) 'Filosofia
            Dim pkMatriz5 = Me.CriaMatrizSecundario(pkCurso, 16, 5, "Geral", 4, Lingua1) 'Ingles

            Dim pkMatriz6 = Me.CriaMatrizSecundario(pkCurso, 13, 6, "Geral", 4, Lingua2) 'Portugues
            Dim pkMatriz7 = Me.CriaMatrizSecundario(pkCurso, 14, 7, "Geral", 4, Lingua2) 'Matematica
            Dim pkMatriz8 = Me.CriaMatrizSecundario(pkCurso, 15, 8, "Geral", 4, Lingua2) 'Filosofia
            Dim pkMatriz9 = Me.CriaMatrizSecundario(pkCurso, 16, 9, "Geral", 4, Lingua2) 'Ingles

            Dim pkMatriz11 = Me.CriaMatrizSecundario(pkCurso, 185, 10, "Geral", 4, 0) 'Cultura
            Dim pkMatriz12 = Me.CriaMatrizSecundario(pkCurso, 20, 11, "Geral", 6, 0) 'Tic
            Dim pkMatriz13 = Me.CriaMatrizSecundario(pkCurso, 220, 12, "Geral", 2, 0) 'Religiao

            Call Me.CriaDistribuicaoSec(pkMatriz1, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz2, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz3, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz4, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz5, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz6, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz7, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz8, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz9, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz11, False, 1, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz12, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz13, False, 1, 2, 0, 0)

            'Componentes especificas
            Dim pkMatriz14 = Me.CriaMatrizSecundario(pkCurso, 208, 13, "Específica", 9, 0) 'Filosofia A (10-11-12)
            ' As in the other courses, a single fifth-argument-9 matrix at counter 13 opens the
            ' specific component.
            Call Me.CriaDistribuicaoSec(pkMatriz14, False, 3, 3, 3, 3)

            Dim pkMatriz15 = Me.CriaMatrizSecundario(pkCurso, 211, 14, "Específica", 6, 0) 'Psicologia A (10-11-12)
            Dim pkMatriz16 = Me.CriaMatrizSecundario(pkCurso, 205, 15, "Específica", 6, 0) 'Economia A (10-11-12)
            Dim pkMatriz17 = Me.CriaMatrizSecundario(pkCurso, 204, 16, "Específica", 6, 0) 'Geografica A (11-12)
            Call Me.CriaDistribuicaoSec(pkMatriz15, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz16, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz17, False, 4, 0, 3, 3)

            ' Second arguments 13 to 16 appear first with the second group key (counters 17 to 20)
            ' and then with the third (counters 21 to 24). From this course on, the third key read
            ' at the start is needed.
            Dim pkMatriz18 = Me.CriaMatrizSecundario(pkCurso, 13, 17, "Específica", 6, Lingua2) 'Portugues (13-15)
            Dim pkMatriz19 = Me.CriaMatrizSecundario(pkCurso, 14, 18, "Específica", 6, Lingua2) 'Matematica (13-15)
            Dim pkMatriz20 = Me.CriaMatrizSecundario(pkCurso, 15, 19, "Específica", 6, Lingua2) 'Filosofia (13-15)
            Dim pkMatriz21 = Me.CriaMatrizSecundario(pkCurso, 16, 20, "Específica", 6, Lingua2) 'Ingles (13-15)

            Dim pkMatriz22 = Me.CriaMatrizSecundario(pkCurso, 13, 21, "Específica", 6, Lingua3) 'Portugues (13-15)
            Dim pkMatriz23 = Me.CriaMatrizSecundario(pkCurso, 14, 22, "Específica", 6, Lingua3) 'Matematica (13-15)
            Dim pkMatriz24 = Me.CriaMatrizSecundario(pkCurso, 15, 23, "Específica", 6, Lingua3) 'Filosofia (13-15)
            Dim pkMatriz25 = Me.CriaMatrizSecundario(pkCurso, 16, 24, "Específica", 6, Lingua3) 'Ingles (13-15)

            Call Me.CriaDistribuicaoSec(pkMatriz18, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz19, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz20, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz21, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz22, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz23, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz24, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz25, False, 4, 0, 3, 3)

            ' Second argument 193 is created in all five courses, each time with fifth argument 6
            ' and distribution 4, 0, 3, 3, but at a different counter: 17, 25, 17, 24 and 17 in
            ' course order.
            Dim pkMatriz26 = Me.CriaMatrizSecundario(pkCurso, 193, 25, "Específica", 6, 0) 'Matrizes H (13)
            Call Me.CriaDistribuicaoSec(pkMatriz26, False, 4, 0, 3, 3)


            ' Seven options with fifth argument 3 take counters 26 to 32. The names jump from
            ' pkMatriz26 to pkMatriz31, so here they run five ahead of the counters.
            Dim pkMatriz31 = Me.CriaMatrizSecundario(pkCurso, 199, 26, "Específica", 3, 0) 'Sociologia
            Dim pkMatriz32 = Me.CriaMatrizSecundario(pkCurso, 207, 27, "Específica", 3, 0) 'Psicologia
            Dim pkMatriz33 = Me.CriaMatrizSecundario(pkCurso, 198, 28, "Específica", 3, 0) 'Geografica
            Dim pkMatriz34 = Me.CriaMatrizSecundario(pkCurso, 201, 29, "Específica", 3, 0) 'Matematica Aplicada
            Dim pkMatriz35 = Me.CriaMatrizSecundario(pkCurso, 194, 30, "Específica", 3, 0) 'Fisica e quimica
            Dim pkMatriz36 = Me.CriaMatrizSecundario(pkCurso, 192, 31, "Específica", 3, 0) 'Canto Coral
            Dim pkMatriz37 = Me.CriaMatrizSecundario(pkCurso, 196, 32, "Específica", 3, 0) 'Expressao corporal
            Call Me.CriaDistribuicaoSec(pkMatriz31, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz32, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz33, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz34, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz35, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz36, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz37, False, 5, 0, 0, 3)

            'Trabalho/Estagio
            Dim pkMatriz40 = Me.CriaMatrizSecundario(pkCurso, 9, 33, "Específica", 2, 0)  'Trabalho/Estagio
            Dim pkMatriz41 = Me.CriaMatrizSecundario(pkCurso, 12, 34, "Específica", 3, 0) 'Artes Visuais

            Call Me.CriaDistribuicaoSec(pkMatriz40, False, 1, 0, 0, 2)
            ' Worked count for course 482: 12 general matrices, then 1, 3, 8, 1, 7 and 2 specific
            ' ones. Counters end at 34, matched by 34 distribution calls.
            Call Me.CriaDistribuicaoSec(pkMatriz41, False, 1, 1, 1, 1)

        End If

        'Curso científico-humanístico de ciências socio-económicas
        If Not Me.VerificaSeCursoExiste(483) Then
            ' Third guarded block, keyed by 483. Its general component again repeats counters 1 to
            ' 12 of the other courses.
            Dim pkCurso As Integer = Me.CriaCursoSecundario("Curso de Ciências Socioeconómicas", "DEC. LEI Nº74/2004", 483)

            'Componente de Formação Geral
            Dim pkMatriz1 = Me.CriaMatrizSecundario(pkCurso, 168, 1, "Geral", 6, 0)

            'Formação cientifica
            Dim pkMatriz2 = Me.CriaMatrizSecundario(pkCurso, 13, 2, "Geral", 4, Lingua1) 'Portugues
            Dim pkMatriz3 = Me.CriaMatrizSecundario(pkCurso, 14, 3, "Geral", 4, Lingua1) 'Matematica
            Dim pkMatriz4 = Me.CriaMatrizSecundario(pkCurso, 15, 4, "Geral", 4, Lingua1) 'Filosofia
            Dim pkMatriz5 = Me.CriaMatrizSecundario(pkCurso, 16, 5, "Geral", 4, Lingua1) 'Ingles

            Dim pkMatriz6 = Me.CriaMatrizSecundario(pkCurso, 13, 6, "Geral", 4, Lingua2) 'Portugues
            Dim pkMatriz7 = Me.CriaMatrizSecundario(pkCurso, 14, 7, "Geral", 4, Lingua2) 'Matematica
            Dim pkMatriz8 = Me.CriaMatrizSecundario(pkCurso, 15, 8, "Geral", 4, Lingua2) 'Filosofia
            Dim pkMatriz9 = Me.CriaMatrizSecundario(pkCurso, 16, 9, "Geral", 4, Lingua2) 'Ingles

            Dim pkMatriz11 = Me.CriaMatrizSecundario(pkCurso, 185, 10, "Geral", 4, 0) 'Cultura
            Dim pkMatriz12 = Me.CriaMatrizSecundario(pkCurso, 20, 11, "Geral", 6, 0) 'Tic
            Dim pkMatriz13 = Me.CriaMatrizSecundario(pkCurso, 220, 12, "Geral", 2, 0) 'Religiao

            Call Me.CriaDistribuicaoSec(pkMatriz1, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz2, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz3, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz4, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz5, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz6, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz7, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz8, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz9, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz11, False, 1, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz12, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz13, False, 1, 2, 0, 0)

            'Componentes especificas
            Dim pkMatriz14 = Me.CriaMatrizSecundario(pkCurso, 202, 13, "Específica", 9, 0) 'Matematica A (13-15)
            Call Me.CriaDistribuicaoSec(pkMatriz14, False, 3, 3, 3, 3)

            ' This group has four matrices (counters 14 to 17), one more than course 482. That
            ' shifts the following language-bound rows one counter later than their counterparts
            ' there.
            Dim pkMatriz15 = Me.CriaMatrizSecundario(pkCurso, 204, 14, "Específica", 6, 0) 'Geografica A (11-12)
            Dim pkMatriz16 = Me.CriaMatrizSecundario(pkCurso, 205, 15, "Específica", 6, 0) 'Economia A (10-11-12)
            Dim pkMatriz17 = Me.CriaMatrizSecundario(pkCurso, 206, 16, "Específica", 6, 0) 'Contabilidade H (10-11-12)
            Dim pkMatriz18 = Me.CriaMatrizSecundario(pkCurso, 193, 17, "Específica", 6, 0) 'Matrizes H (13)
            Call Me.CriaDistribuicaoSec(pkMatriz15, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz16, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz17, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz18, False, 4, 0, 3, 3)

            ' Same eight language-bound rows as course 482, with second arguments 13 to 16 under
            ' the second and then the third group key. Here they sit at counters 18 to 25.
            Dim pkMatriz19 = Me.CriaMatrizSecundario(pkCurso, 13, 18, "Específica", 6, Lingua2) 'Portugues (13-15)
            Dim pkMatriz20 = Me.CriaMatrizSecundario(pkCurso, 14, 19, "Específica", 6, Lingua2) 'Matematica (13-15)
            Dim pkMatriz21 = Me.CriaMatrizSecundario(pkCurso, 15, 20, "Específica", 6, Lingua2) 'Filosofia (13-15)
            Dim pkMatriz22 = Me.CriaMatrizSecundario(pkCurso, 16, 21, "Específica", 6, Lingua2) 'Ingles (13-15)

            Dim pkMatriz23 = Me.CriaMatrizSecundario(pkCurso, 13, 22, "Específica", 6, Lingua3) 'Portugues (13-15)
            Dim pkMatriz24 = Me.CriaMatrizSecundario(pkCurso, 14, 23, "Específica", 6, Lingua3) 'Matematica (13-15)
            Dim pkMatriz25 = Me.CriaMatrizSecundario(pkCurso, 15, 24, "Específica", 6, Lingua3) 'Filosofia (13-15)
            Dim pkMatriz26 = Me.CriaMatrizSecundario(pkCurso, 16, 25, "Específica", 6, Lingua3) 'Ingles (13-15)

            Call Me.CriaDistribuicaoSec(pkMatriz19, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz20, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz21, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz22, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz23, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz24, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz25, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz26, False, 4, 0, 3, 3)

            ' Seven options at counters 26 to 32. Each distribution call below passes 1, 0, 0, 3.
            Dim pkMatriz31 = Me.CriaMatrizSecundario(pkCurso, 197, 26, "Específica", 3, 0) 'Historia da cultura e artes
            Dim pkMatriz32 = Me.CriaMatrizSecundario(pkCurso, 199, 27, "Específica", 3, 0) 'Sociologia
            Dim pkMatriz33 = Me.CriaMatrizSecundario(pkCurso, 207, 28, "Específica", 3, 0) 'Psicologia
            Dim pkMatriz34 = Me.CriaMatrizSecundario(pkCurso, 198, 29, "Específica", 3, 0) 'Geografica
            Dim pkMatriz35 = Me.CriaMatrizSecundario(pkCurso, 194, 30, "Específica", 3, 0) 'Fisica e Quimica
            Dim pkMatriz36 = Me.CriaMatrizSecundario(pkCurso, 201, 31, "Específica", 3, 0) 'Matematica Aplicada
            Dim pkMatriz37 = Me.CriaMatrizSecundario(pkCurso, 196, 32, "Específica", 3, 0) 'Expressao corporal
            Call Me.CriaDistribuicaoSec(pkMatriz31, False, 1, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz32, False, 1, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz33, False, 1, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz34, False, 1, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz35, False, 1, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz36, False, 1, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz37, False, 1, 0, 0, 3)

            'Trabalho/Estagio
            Dim pkMatriz40 = Me.CriaMatrizSecundario(pkCurso, 9, 33, "Específica", 2, 0)  'Trabalho/Estagio
            Dim pkMatriz41 = Me.CriaMatrizSecundario(pkCurso, 12, 34, "Específica", 3, 0) 'Artes Visuais

            Call Me.CriaDistribuicaoSec(pkMatriz40, False, 1, 0, 0, 2)
            ' Worked count for course 483: 12 general matrices, then 1, 4, 8, 7 and 2 specific
            ' ones. That reaches counter 34, with 34 distribution calls.
            Call Me.CriaDistribuicaoSec(pkMatriz41, False, 1, 1, 1, 1)

        End If

        'Curso Científico-Humanísticos de Línguas e Literaturas
        If Not Me.VerificaSeCursoExiste(484) Then
            ' Fourth guarded block, keyed by 484. It is the largest course and the only one whose
            ' specific component opens with more than one fifth-argument-9 matrix.
            Dim pkCurso As Integer = Me.CriaCursoSecundario("Curso de Línguas e Literaturas", "DEC. LEI Nº74/2004", 484)

            'Componente de Formação Geral
            Dim pkMatriz1 = Me.CriaMatrizSecundario(pkCurso, 168, 1, "Geral", 6, 0)

            'Formação cientifica
            Dim pkMatriz2 = Me.CriaMatrizSecundario(pkCurso, 13, 2, "Geral", 4, Lingua1) 'Portugues
            Dim pkMatriz3 = Me.CriaMatrizSecundario(pkCurso, 14, 3, "Geral", 4, Lingua1) 'Matematica
            Dim pkMatriz4 = Me.CriaMatrizSecundario(pkCurso, 15, 4, "Geral", 4, Lingua1) 'Filosofia
            Dim pkMatriz5 = Me.CriaMatrizSecundario(pkCurso, 16, 5, "Geral", 4, Lingua1) 'Ingles

            Dim pkMatriz6 = Me.CriaMatrizSecundario(pkCurso, 13, 6, "Geral", 4, Lingua2) 'Portugues
            Dim pkMatriz7 = Me.CriaMatrizSecundario(pkCurso, 14, 7, "Geral", 4, Lingua2) 'Matematica
            Dim pkMatriz8 = Me.CriaMatrizSecundario(pkCurso, 15, 8, "Geral", 4, Lingua2) 'Filosofia
            Dim pkMatriz9 = Me.CriaMatrizSecundario(pkCurso, 16, 9, "Geral", 4, Lingua2) 'Ingles

            Dim pkMatriz11 = Me.CriaMatrizSecundario(pkCurso, 185, 10, "Geral", 4, 0) 'Cultura
            Dim pkMatriz12 = Me.CriaMatrizSecundario(pkCurso, 20, 11, "Geral", 6, 0) 'Tic
            Dim pkMatriz13 = Me.CriaMatrizSecundario(pkCurso, 220, 12, "Geral", 2, 0) 'Religiao

            Call Me.CriaDistribuicaoSec(pkMatriz1, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz2, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz3, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz4, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz5, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz6, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz7, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz8, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz9, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz11, False, 1, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz12, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz13, False, 1, 2, 0, 0)

            'Componentes especificas
            Dim pkMatriz14 = Me.CriaMatrizSecundario(pkCurso, 13, 13, "Específica", 9, Lingua2) 'Portugues A (13-15)
            ' Eight fifth-argument-9 matrices take counters 13 to 20, where the other courses have
            ' one. They are second arguments 13 to 16 under the second and then the third group
            ' key.
            Dim pkMatriz15 = Me.CriaMatrizSecundario(pkCurso, 14, 14, "Específica", 9, Lingua2) 'Matematica A (13-15)
            Dim pkMatriz16 = Me.CriaMatrizSecundario(pkCurso, 15, 15, "Específica", 9, Lingua2) 'Filosofia A (13-15)
            Dim pkMatriz17 = Me.CriaMatrizSecundario(pkCurso, 16, 16, "Específica", 9, Lingua2) 'Ingles A (13-15) 

            Dim pkMatriz18 = Me.CriaMatrizSecundario(pkCurso, 13, 17, "Específica", 9, Lingua3) 'Portugues A (13-15)
            Dim pkMatriz19 = Me.CriaMatrizSecundario(pkCurso, 14, 18, "Específica", 9, Lingua3) 'Matematica A (13-15)
            Dim pkMatriz20 = Me.CriaMatrizSecundario(pkCurso, 15, 19, "Específica", 9, Lingua3) 'Filosofia A (13-15)
            Dim pkMatriz21 = Me.CriaMatrizSecundario(pkCurso, 16, 20, "Específica", 9, Lingua3) 'Ingles A (13-15) 

            ' All eight use distribution 3, 3, 3, 3, the same pattern the single opening specific
            ' matrix gets in the other courses.
            Call Me.CriaDistribuicaoSec(pkMatriz14, False, 3, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz15, False, 3, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz16, False, 3, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz17, False, 3, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz18, False, 3, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz19, False, 3, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz20, False, 3, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz21, False, 3, 3, 3, 3)

            Dim pkMatriz22 = Me.CriaMatrizSecundario(pkCurso, 210, 21, "Específica", 6, 0) 'Historia A (10-11-12)
            Dim pkMatriz23 = Me.CriaMatrizSecundario(pkCurso, 209, 22, "Específica", 6, 0) 'Grego A (11-12)
            Dim pkMatriz24 = Me.CriaMatrizSecundario(pkCurso, 216, 23, "Específica", 6, 0) 'Latim A (10-11-12)
            Dim pkMatriz25 = Me.CriaMatrizSecundario(pkCurso, 193, 24, "Específica", 6, 0) 'Matrizes H (13)
            Call Me.CriaDistribuicaoSec(pkMatriz22, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz23, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz24, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz25, False, 4, 0, 3, 3)

            ' In this course each second argument 13 to 16 appears four times with the second
            ' group key: fifth argument 4 in the general component, then 9, 6 and 3. With the
            ' third key it appears three times: 9, 6 and 3. Every occurrence has its own counter.
            Dim pkMatriz26 = Me.CriaMatrizSecundario(pkCurso, 13, 25, "Específica", 6, Lingua2) 'Portugues A (13-15)
            Dim pkMatriz27 = Me.CriaMatrizSecundario(pkCurso, 14, 26, "Específica", 6, Lingua2) 'Matematica A (13-15)
            Dim pkMatriz28 = Me.CriaMatrizSecundario(pkCurso, 15, 27, "Específica", 6, Lingua2) 'Filosofia A (13-15)
            Dim pkMatriz29 = Me.CriaMatrizSecundario(pkCurso, 16, 28, "Específica", 6, Lingua2) 'Ingles A (13-15) 

            Dim pkMatriz30 = Me.CriaMatrizSecundario(pkCurso, 13, 29, "Específica", 6, Lingua3) 'Portugues A (13-15)
            Dim pkMatriz31 = Me.CriaMatrizSecundario(pkCurso, 14, 30, "Específica", 6, Lingua3) 'Matematica A (13-15)
            Dim pkMatriz32 = Me.CriaMatrizSecundario(pkCurso, 15, 31, "Específica", 6, Lingua3) 'Filosofia A (13-15)
            Dim pkMatriz33 = Me.CriaMatrizSecundario(pkCurso, 16, 32, "Específica", 6, Lingua3) 'Ingles A (13-15) 

            Call Me.CriaDistribuicaoSec(pkMatriz26, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz27, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz28, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz29, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz30, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz31, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz32, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz33, False, 4, 0, 3, 3)

            ' Four options at counters 33 to 36, all distributed as 5, 0, 0, 3 like the option
            ' groups of courses 481, 482 and 485.
            Dim pkMatriz34 = Me.CriaMatrizSecundario(pkCurso, 593, 33, "Específica", 3, 0) 'Alemão
            Dim pkMatriz35 = Me.CriaMatrizSecundario(pkCurso, 592, 34, "Específica", 3, 0) 'Espanhol
            Dim pkMatriz36 = Me.CriaMatrizSecundario(pkCurso, 212, 35, "Específica", 3, 0) 'Frances
            Dim pkMatriz37 = Me.CriaMatrizSecundario(pkCurso, 198, 36, "Específica", 3, 0) 'Geografia
            Call Me.CriaDistribuicaoSec(pkMatriz34, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz35, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz36, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz37, False, 5, 0, 0, 3)

            'Outras línguas
            Dim pkMatriz38 = Me.CriaMatrizSecundario(pkCurso, 13, 37, "Específica", 3, Lingua2) 'Portugues (13-15)
            Dim pkMatriz39 = Me.CriaMatrizSecundario(pkCurso, 14, 38, "Específica", 3, Lingua2) 'Matematica (13-15)
            Dim pkMatriz40 = Me.CriaMatrizSecundario(pkCurso, 15, 39, "Específica", 3, Lingua2) 'Filosofia (13-15)
            Dim pkMatriz41 = Me.CriaMatrizSecundario(pkCurso, 16, 40, "Específica", 3, Lingua2) 'Ingles (13-15)

            Dim pkMatriz42 = Me.CriaMatrizSecundario(pkCurso, 13, 41, "Específica", 3, Lingua3) 'Portugues (13-15)
            Dim pkMatriz43 = Me.CriaMatrizSecundario(pkCurso, 14, 42, "Específica", 3, Lingua3) 'Matematica (13-15)
            Dim pkMatriz44 = Me.CriaMatrizSecundario(pkCurso, 15, 43, "Específica", 3, Lingua3) 'Filosofia (13-15)
            Dim pkMatriz45 = Me.CriaMatrizSecundario(pkCurso, 16, 44, "Específica", 3, Lingua3) 'Ingles (13-15)

            ' The eight fifth-argument-3 language-bound matrices at counters 37 to 44 all receive
            ' the same option distribution.
            Call Me.CriaDistribuicaoSec(pkMatriz38, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz39, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz40, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz41, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz42, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz43, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz44, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz45, False, 5, 0, 0, 3)

            Dim pkMatriz46 = Me.CriaMatrizSecundario(pkCurso, 194, 45, "Específica", 3, 0) 'Fisica e Quimica
            Dim pkMatriz47 = Me.CriaMatrizSecundario(pkCurso, 200, 46, "Específica", 3, 0) 'Matematica Aplicada
            ' Second arguments 200 and 201 create two separate matrices at counters 46 and 47,
            ' with identical distributions.
            Dim pkMatriz48 = Me.CriaMatrizSecundario(pkCurso, 201, 47, "Específica", 3, 0) 'Matematica Aplicada
            Call Me.CriaDistribuicaoSec(pkMatriz46, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz47, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz48, False, 5, 0, 0, 3)

            'Trabalho/Estagio
            Dim pkMatriz49 = Me.CriaMatrizSecundario(pkCurso, 9, 48, "Específica", 2, 0)  'Trabalho/Estagio
            Dim pkMatriz50 = Me.CriaMatrizSecundario(pkCurso, 12, 49, "Específica", 3, 0) 'Artes Visuais

            Call Me.CriaDistribuicaoSec(pkMatriz49, False, 1, 0, 0, 2)
            ' Worked count for course 484: 12 general matrices, then 8, 4, 8, 4, 8, 3 and 2
            ' specific ones. That ends at counter 49, with 49 distribution calls.
            Call Me.CriaDistribuicaoSec(pkMatriz50, False, 1, 1, 1, 1)

        End If

        'Curso Científico-Humanístico das Artes Visuais
        If Not Me.VerificaSeCursoExiste(485) Then
            ' Fifth guarded block, keyed by 485, the last value in the UPDATE list.
            Dim pkCurso As Integer = Me.CriaCursoSecundario("Curso de Artes Visuais", "DEC. LEI Nº74/2004", 485)

            'Componente de Formação Geral
            Dim pkMatriz1 = Me.CriaMatrizSecundario(pkCurso, 168, 1, "Geral", 6, 0)

            'Formação cientifica
            Dim pkMatriz2 = Me.CriaMatrizSecundario(pkCurso, 13, 2, "Geral", 4, Lingua1) 'Portugues
            Dim pkMatriz3 = Me.CriaMatrizSecundario(pkCurso, 14, 3, "Geral", 4, Lingua1) 'Matematica
            Dim pkMatriz4 = Me.CriaMatrizSecundario(pkCurso, 15, 4, "Geral", 4, Lingua1) 'Filosofia
            Dim pkMatriz5 = Me.CriaMatrizSecundario(pkCurso, 16, 5, "Geral", 4, Lingua1) 'Ingles

            Dim pkMatriz6 = Me.CriaMatrizSecundario(pkCurso, 13, 6, "Geral", 4, Lingua2) 'Portugues
            Dim pkMatriz7 = Me.CriaMatrizSecundario(pkCurso, 14, 7, "Geral", 4, Lingua2) 'Matematica
            Dim pkMatriz8 = Me.CriaMatrizSecundario(pkCurso, 15, 8, "Geral", 4, Lingua2) 'Filosofia
            Dim pkMatriz9 = Me.CriaMatrizSecundario(pkCurso, 16, 9, "Geral", 4, Lingua2) 'Ingles

            Dim pkMatriz11 = Me.CriaMatrizSecundario(pkCurso, 185, 10, "Geral", 4, 0) 'Cultura
            Dim pkMatriz12 = Me.CriaMatrizSecundario(pkCurso, 20, 11, "Geral", 6, 0) 'Tic
            Dim pkMatriz13 = Me.CriaMatrizSecundario(pkCurso, 220, 12, "Geral", 2, 0) 'Religiao

            Call Me.CriaDistribuicaoSec(pkMatriz1, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz2, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz3, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz4, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz5, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz6, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz7, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz8, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz9, False, 2, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz11, False, 1, 2, 2, 0)
            Call Me.CriaDistribuicaoSec(pkMatriz12, False, 1, 2, 2, 2)
            Call Me.CriaDistribuicaoSec(pkMatriz13, False, 1, 2, 0, 0)

            'Componentes especificas
            Dim pkMatriz14 = Me.CriaMatrizSecundario(pkCurso, 214, 13, "Específica", 9, 0) 'Geometria Descritiva A (13)
            ' Opens the specific component with fifth argument 9 and distribution 3, 3, 3, 3, as
            ' in courses 481, 482 and 483, here with second argument 214.
            Call Me.CriaDistribuicaoSec(pkMatriz14, False, 3, 3, 3, 3)

            Dim pkMatriz15 = Me.CriaMatrizSecundario(pkCurso, 189, 14, "Específica", 6, 0) 'Desenho A (10-11-12)
            Dim pkMatriz16 = Me.CriaMatrizSecundario(pkCurso, 215, 15, "Específica", 6, 0) 'Oficina de Artes
            Dim pkMatriz17 = Me.CriaMatrizSecundario(pkCurso, 216, 16, "Específica", 6, 0) 'Latim A (10-11-12)
            Dim pkMatriz18 = Me.CriaMatrizSecundario(pkCurso, 193, 17, "Específica", 6, 0) 'Matrizes H (13)
            Dim pkMatriz19 = Me.CriaMatrizSecundario(pkCurso, 186, 18, "Específica", 6, 0) 'Biologia e Geologia (13-15)

            ' Five matrices at counters 14 to 18. The first two use 3 in the second integer slot
            ' and the last three use 0; otherwise their distributions match.
            Call Me.CriaDistribuicaoSec(pkMatriz15, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz16, False, 4, 3, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz17, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz18, False, 4, 0, 3, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz19, False, 4, 0, 3, 3)

            Dim pkMatriz20 = Me.CriaMatrizSecundario(pkCurso, 217, 19, "Específica", 3, 0) 'Ens. Construcoes em Madeira (10)
            Dim pkMatriz21 = Me.CriaMatrizSecundario(pkCurso, 218, 20, "Específica", 3, 0) 'Ens. Construcoes em Metal (11)
            Dim pkMatriz22 = Me.CriaMatrizSecundario(pkCurso, 219, 21, "Específica", 3, 0) 'Ens. Construcoes em Fibra (12)
            Dim pkMatriz23 = Me.CriaMatrizSecundario(pkCurso, 198, 22, "Específica", 3, 0) 'Geografica
            Dim pkMatriz24 = Me.CriaMatrizSecundario(pkCurso, 201, 23, "Específica", 3, 0) 'Matematica Aplicada
            Dim pkMatriz25 = Me.CriaMatrizSecundario(pkCurso, 194, 24, "Específica", 3, 0) 'Fisica e Quimica
            Dim pkMatriz26 = Me.CriaMatrizSecundario(pkCurso, 195, 25, "Específica", 3, 0) 'Mecanica
            ' Seven options at counters 19 to 25. Names and counters are offset by one here, so
            ' pkMatriz20 carries counter 19.
            Call Me.CriaDistribuicaoSec(pkMatriz20, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz21, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz22, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz23, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz24, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz25, False, 5, 0, 0, 3)
            Call Me.CriaDistribuicaoSec(pkMatriz26, False, 5, 0, 0, 3)

            'Trabalho/Estagio
            Dim pkMatriz30 = Me.CriaMatrizSecundario(pkCurso, 9, 26, "Específica", 3, 0)  'Trabalho/Estagio
            Dim pkMatriz31 = Me.CriaMatrizSecundario(pkCurso, 12, 27, "Específica", 3, 0) 'Artes Visuais

            Call Me.CriaDistribuicaoSec(pkMatriz30, False, 1, 0, 0, 2)
            ' Worked count for course 485: 12 general matrices, then 1, 5, 7 and 2 specific ones.
            ' That gives 27 counters and 27 distribution calls, the same total as course 481.
            Call Me.CriaDistribuicaoSec(pkMatriz31, False, 1, 1, 1, 1)

        End If

        ' Runs after all five guarded blocks whether or not any of them created anything, so
        ' courses that already existed get these start and end values too. The statement only sets
        ' constants, so repeating it gives the same result. Its IN list holds the same five values
        ' passed to VerificaSeCursoExiste and CriaCursoSecundario above.
        Dim sqlUpdate = "UPDATE C_Curso SET AnoLectivoInicio = 2004, AnoLectivoFim= 2011 WHERE Codigo_Interno IN (481, 482, 483, 484, 485)"

        ' Executed through SQL.X against BdItem.regular, the target that Bd reports, rather than
        ' BdItem.escola used for the group lookups. No parameters are bound; every value is
        ' literal in the statement text.
        SQL.X([Shared].BdItem.regular, sqlUpdate, SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        ' The returned text matches the digits in the class name, with a dot after the first four,
        ' so the two need to stay aligned if either changes.
        Return "2012.191"
    End Function
End Class
End Namespace
