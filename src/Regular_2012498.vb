Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports SubSonic
Namespace LorroTix

''' <summary>
''' Registers five CEF courses, each with two curricula under fixed keys 9149 to 9158, and the
''' subject hours for each curriculum.
''' </summary>
Class Regular_2012498
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Bd has no setter and no backing field; every read returns the same enumeration member,
    ''' BdItem.Regular, so the value never varies by school or by call.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    ''' <summary>
    ''' Version string for this step.
    ''' </summary>
    Public Overrides Function Version() As String
        ' The returned text is the class name's numeric suffix with a dot inserted after the first
        ' four digits: Regular_2012498 gives "2012.498". Renaming the class does not change this
        ' string, and changing this string does not rename the class.
        Return "2012.498"
    End Function

    ''' <summary>
    ''' CreatedOn builds a new Date from fixed constructor arguments on every read, with seconds set
    ''' to zero. Nothing here reads the system clock, so all callers get equal values.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 19, 10, 30, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run adds no work of its own. It passes the school key unchanged to MotherRun, and the
    ''' interface implementation ends there.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Each course method uses its own internal course key and its own two curriculum keys, and no
    ''' two methods share a key. A new course added here needs keys not used below.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' ChildRun receives pkEscola but never uses it: the five course methods take no
        ' parameters, so the same areas, names, course keys and curriculum keys are used for any
        ' school key. The methods return nothing, so no call here depends on the outcome of an
        ' earlier one.
        CriarNovoCursoCEF_EletricistaInstalacoes()
        ' Nothing in ChildRun catches exceptions. An exception thrown in an earlier course method
        ' would leave the later ones unrun. The call order follows the curriculum keys upward,
        ' from 9149 and 9150 for the electrician course to 9157 and 9158 for the last call.
        CriarNovoCursoCEF_AssistenteApoioFamiliaComunidade()
        CriarNovoCursoCEF_OperadorJardinagem()
        CriarNovoCursoCEF_ManicuraPedicura()
        CriarNovoCursoCEF_OperadorComercio()

    End Sub

    ''' <summary>
    ''' Builds two curricula for the same area, name and internal course key. They differ only in
    ''' the curriculum key, the fifth argument (16 or 17) and the hour values of the subject rows.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_EletricistaInstalacoes()
        ' Both CriaCurriculosCEF_UC calls of this method use these two literals, so an edit here
        ' changes the area and name for both curricula at once.
        Dim novaArea As String = "Eletricidade e energia"
        Dim nomeCursoCEF As String = "Eletricista de Instalações"
        ' Internal course key 522 is passed to both curricula of this course. Between the two
        ' calls only pkCurriculoCEF and the fifth argument change.
        Dim pkCursoInternoCEF As Integer = 522
        ' Holds the first of this course's two curriculum keys. Every row call inside the first If
        ' block reads it before it is reassigned to 9150, so each of those rows carries 9149.
        Dim pkCurriculoCEF As Integer = 9149
        ' The subject rows for this curriculum are added only when CriaCurriculosCEF_UC returns
        ' True. On False the whole block is skipped and the second curriculum below is still
        ' attempted.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' A new empty weighting list is made for each curriculum and passed unchanged to every
            ' row of that curriculum.
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' 16 * 12 gives 192 hours, the value for most Sociocultural rows in this curriculum.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            ' Subjects 4, 379, 1022 and 1019 share group, area and hours with subjects 13 to 16.
            ' That makes eight rows of 192 hours in the "Línguas, Cultura e Comunicação" area,
            ' which is 8 * 192 = 1536.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            ' Subjects 13 to 16 are the only rows that pass 21 as the third argument; every other
            ' row passes 0.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            ' 16 * 6 gives 96 hours. Subjects 71 and 20 get 96, while 73 has a fixed 30.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 6, ponderacao, 0)
            ' Subject 72 opens the "Cidadania e Sociedade" rows but keeps the 16 * 12 value of
            ' 192. That area therefore sums to 192 + 30 + 96 = 318 hours.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 6, ponderacao, 0)
            ' The two Cientifica rows use fixed values: 210 for subject 65 and 123 for subject
            ' 431.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ponderacao, 0)
            ' The fourteen rows of curriculum 9149 add up to 1632 + 318 + 333 = 2283 hours. 1632
            ' is the language area (eight rows of 192 plus 96 for subject 71), and 333 is 210 +
            ' 123 for the two Cientifica rows.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 123, ponderacao, 0)
        End If

        ' The same variable is reused for the second key. The first curriculum's result does not
        ' gate this one, so each curriculum is checked on its own.
        pkCurriculoCEF = 9150
        ' Only the fifth argument changes, from 16 to 17. The area, name, course key 522, the
        ' zeros, True and the final text all match the first curriculum's call.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' Each If body is its own block scope, so this ponderacao is a separate list from the
            ' one in the first block and the repeated name does not clash.
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' The second curriculum uses flat hour values instead of multiples of 16: 45 for the
            ' language and science rows, 21 for subjects 71, 72 and 431, and 30 for subjects 73
            ' and 20.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            ' The language rows drop from 192 in curriculum 9149 to 45 here, so the eight rows sum
            ' to 8 * 45 = 360 instead of 1536.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            ' Subject 71 stays in the language area with 21 hours, which brings that area to 360 +
            ' 21 = 381.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ponderacao, 0)
            ' The "Cidadania e Sociedade" rows sum to 21 + 30 + 30 = 81, down from 318. Subject 20
            ' now matches subject 73 at 30 instead of getting 96.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ponderacao, 0)
            ' The fourteen rows of curriculum 9150 total 381 + 81 + 66 = 528 hours, where 66 is 45
            ' for subject 65 plus 21 for subject 431. Both curricula list the same subject keys in
            ' the same order with the same third-argument values; only the hours differ.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 21, ponderacao, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same two-curriculum layout as the electrician course, with identical subject rows, hours and
    ''' arguments. Only the area, name, internal key 762 and curriculum keys 9151 and 9152 differ,
    ''' so an hour change meant for every course has to be made in all five methods.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_AssistenteApoioFamiliaComunidade()
        Dim novaArea As String = "Trabalho Social e Orientação"
        Dim nomeCursoCEF As String = "Assistente de Apoio à Família e à Comunidade"
        ' Course key 762 appears only in this method. The five methods use 522, 762, 622, 815 and
        ' 341, one each.
        Dim pkCursoInternoCEF As Integer = 762
        ' 9151 comes right after the electrician's 9150. It is reassigned to 9152 before the
        ' second block, so the rows below read 9151.
        Dim pkCurriculoCEF As Integer = 9151
        ' Rows are added only when this returns True, as in the electrician course.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' As in every first block, the list is created only after the curriculum call has
            ' returned True. When the rows are skipped, no list is built.
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' These fourteen rows total 2283 hours, the same as curriculum 9149, because every
            ' subject key, group, area, third argument and hour value repeats.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 6, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 6, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 123, ponderacao, 0)
        End If

        ' Second curriculum for this course, checked independently of the first.
        pkCurriculoCEF = 9152
        ' 17 as the fifth argument, with the remaining arguments identical to the call for 9151. A
        ' False result skips only this block and ends the method with no rows for 9152.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' The rows of curriculum 9152 total 528 hours, the same as 9150: 381 for the language
            ' area, 81 for "Cidadania e Sociedade" and 66 for "Ciências Aplicadas".
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 21, ponderacao, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same layout and hours as the electrician course. Only the area, name, internal key 622 and
    ''' curriculum keys 9153 and 9154 differ.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_OperadorJardinagem()
        Dim novaArea As String = "Floricultura e Jardinagem"
        Dim nomeCursoCEF As String = "Operador/a de Jardinagem"
        ' Key 622 is numerically between 522 and 762, but this method is called third. The order
        ' in ChildRun follows the curriculum keys, not the internal course keys.
        Dim pkCursoInternoCEF As Integer = 622
        ' First of this course's pair, 9153. It is reassigned to 9154 before the second block.
        Dim pkCurriculoCEF As Integer = 9153
        ' Rows are added only when this returns True.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' The product 16 * 12 is a constant Integer expression equal to 192. It is written
            ' separately from the 16 passed as the fifth argument above, so editing one does not
            ' change the other.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 6, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 6, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 123, ponderacao, 0)
        End If

        ' Second curriculum for this course, checked independently of the first.
        pkCurriculoCEF = 9154
        ' This is the method's last statement. If it returns False, the method ends with
        ' curriculum 9153's rows, if any, and no rows for 9154.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' The rows of curriculum 9154 total 528 hours, as in 9150: eight language rows of 45
            ' make 360, and the other six rows add 21, 21, 30, 30, 45 and 21.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 21, ponderacao, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same layout and hours as the electrician course. Only the area, name, internal key 815 and
    ''' curriculum keys 9155 and 9156 differ.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_ManicuraPedicura()
        Dim novaArea As String = "Cuidados de Beleza"
        Dim nomeCursoCEF As String = "Manicura-Pedicura"
        ' Course key 815 is the largest of the five internal keys, yet its curriculum keys 9155
        ' and 9156 come fourth in call order.
        Dim pkCursoInternoCEF As Integer = 815
        ' 9155 stays in the variable for every row call in the first block and is replaced by 9156
        ' only after that block ends.
        Dim pkCurriculoCEF As Integer = 9155
        ' Rows are added only when this returns True.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' Same pattern as the other first curricula. Subjects 13 to 16 pass 21 as the third
            ' argument, every other row passes 0, and every row passes 0 as the last argument. The
            ' fourteen rows again sum to 2283 hours.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 6, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 6, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 123, ponderacao, 0)
        End If

        ' Second curriculum for this course, checked independently of the first.
        pkCurriculoCEF = 9156
        ' The call for curriculum 9156 matches the one for 9155 except for the fifth argument, 17.
        ' Its rows are added only when it returns True, whatever happened to 9155.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' The rows of curriculum 9156 total 528 hours. The language area gets 381, "Cidadania
            ' e Sociedade" gets 81 and "Ciências Aplicadas" gets 66, as in every second
            ' curriculum.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 21, ponderacao, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same layout and hours as the electrician course. Only the area, name, internal key 341 and
    ''' curriculum keys 9157 and 9158 differ.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_OperadorComercio()
        Dim novaArea As String = "Comércio"
        Dim nomeCursoCEF As String = "Operador/a de Comércio"
        ' 341 is the smallest internal course key in this class, but this method runs last in
        ' ChildRun.
        Dim pkCursoInternoCEF As Integer = 341
        ' 9157 and 9158 complete the run of ten consecutive curriculum keys that starts at 9149,
        ' two per course.
        Dim pkCurriculoCEF As Integer = 9157
        ' Rows are added only when this returns True.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' Created only on the True path, like the other first-block lists. It is passed to all
            ' fourteen rows below and is never filled here.
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' Curriculum 9157 gets the same fourteen rows as every first curriculum: 1632 hours
            ' for the language area, 318 for "Cidadania e Sociedade" and 333 for "Ciências
            ' Aplicadas", 2283 in all.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 16 * 6, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 12, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 16 * 6, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 123, ponderacao, 0)
        End If

        ' Second curriculum for this course, checked independently of the first.
        pkCurriculoCEF = 9158
        ' This is the class's last CriaCurriculosCEF_UC call. There are ten in all, two per
        ' course, each with its own curriculum key and the same final text argument.
        If CriaCurriculosCEF_UC(novaArea, nomeCursoCEF, pkCursoInternoCEF, pkCurriculoCEF, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim ponderacao As List(Of Double) = New List(Of Double)
            ' The rows of curriculum 9158 repeat the flat hours of every second curriculum and
            ' total 528.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ponderacao, 0)
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ponderacao, 0)
            ' Last row call of the class. When all ten curriculum calls return True, the five
            ' methods make 140 row calls, fourteen for each curriculum.
            CriaMatrizEDistribuicaoCurricular(pkCurriculoCEF, 431, 0, "Cientifica", "Ciências Aplicadas", 21, ponderacao, 0)
        End If
    End Sub

End Class
End Namespace
