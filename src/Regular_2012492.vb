' Adds three columns, then requests ten CEF course records (two per professional course), each
' followed by its curricular matrix rows. The class joins the update framework through IUpdateBD:
' Bd names the target, Version and CreatedOn identify the step, and Run hands the school key to
' MotherRun. ChildRun, the override of the RegularHelper hook, adds the columns before calling the
' five course builders in a fixed order. Each builder calls CriaCurriculosCEF_UC for a hardcoded
' course key and adds that key's CriaMatrizEDistribuicaoCurricular rows only when the call returns
' True. The second key of each pair is tried whatever the first returned.
Imports InovarMais.Core.BD
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
''' <summary>
''' Derives from RegularHelper, whose ChildRun it overrides, and is exposed to callers as an
''' IUpdateBD step.
''' </summary>
Class Regular_2012492
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Tells IUpdateBD callers that this step targets BdItem.Regular; the value is constant for
    ''' every call.
    ''' </summary>
    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    ''' <summary>
    ''' The version text matches the numeric suffix of the class name (Regular_2012492 gives
    ''' "2012.492"), so keep both in line when this class is copied for a new step.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.492"
    End Function
    ''' <summary>
    ''' Fixed Date literal compiled into the class, so it is the same on every run and is not the
    ''' time the step executes.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return #7/30/2026 10:12:00 AM#
        End Get
    End Property

    ''' <summary>
    ''' IUpdateBD entry point; it does nothing itself and passes the school key unchanged to
    ''' MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Override of the RegularHelper hook. Every course key, discipline number and value passed
    ''' below is a literal, so the same calls are made on every run.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The CriaCampo calls come before any course builder, so the three columns are requested
        ' before the builders run. Each call passes a column name, the table to extend, a SQL type
        ' declaration and the literal "0"; here C_Curso gets a nullable BIT.
        Call CriaCampo("CursoComUC", "C_Curso", "BIT NULL", "0")

        ' V_MatrizModuloVocacional gets two nullable columns, a BIT and a FLOAT, both passed "0"
        ' like the C_Curso column above.
        Call CriaCampo("DoTipoUC", "V_MatrizModuloVocacional", "BIT NULL", "0")
        Call CriaCampo("PontosUC", "V_MatrizModuloVocacional", "FLOAT NULL", "0")

        'Cozinheiro/a
        Call CriarNovoCursoCEF_Cozinheiro()
        'Operador/a de Informatica
        Call CriarNovoCursoCEF_OperadorInformatica()
        'Empregado/a de Restaurante/Bar
        Call CriarNovoCursoCEF_EmpregadodeRestauranteBar()
        'Operador/a de Eletronica e Computadores
        Call CriarNovoCursoCEF_OperadorEletronicaComputadores()
        'Operador/a de Fotografia
        Call CriarNovoCursoCEF_OperadorFotografia()

    End Sub

    ''' <summary>
    ''' Builds the Cozinheiro/a pair: key 9133 with fifth argument 16, then key 9134 with 17. The
    ''' two blocks are independent. If the first CriaCurriculosCEF_UC returns False, only its matrix
    ''' rows are skipped and the second key is still tried. Area and Cid 811 are the same as in
    ''' CriarNovoCursoCEF_EmpregadodeRestauranteBar.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_Cozinheiro()

        Dim Area As String = "Hotelaria e Restauração"
        Dim Curso As String = "Cozinheiro/a"
        Dim Cid As Integer = 811

        ' Course keys are literals. This builder uses 9133 and 9134, and the other builders in
        ' this class take 9135 to 9142 in consecutive pairs, one pair per course. Only the key and
        ' the fifth argument (16 here, 17 below) differ between the two CriaCurriculosCEF_UC
        ' calls.
        Dim pkCurso As Integer = 9133 '2024
        '16
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' Empty list created for this block only. The same instance is passed to every matrix
            ' call of the block, together with a last argument of 0 in each call.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            ' Third argument for the four component rows that follow; every other row in the block
            ' passes 0 there. Second arguments 13 to 16 are identical in every course; only the
            ' comments above them change from course to course.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-SEE-HS-Serviço Cliente Hotelar
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Agendamento e Confirmação de Serviço
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Acolhimento do Cliente Hotelar
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Faturação e Pagamentos na Hotelaria
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaDeSemanas, 0)
            ' The group changes here. Discipline 71 above is filed under "Línguas, Cultura e
            ' Comunicação", while 72, 73 and 20 go under "Cidadania e Sociedade". All four keep
            ' "Sociocultural" as the component.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, ListaDeSemanas, 0)
            ' Discipline 73 takes 30 in both blocks of every course. It is the only row whose
            ' seventh argument is the same for the 16 and 17 variants.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            ' The seventh arguments in this block add up to 2283: 8 rows of 192 give 1536, plus
            ' 96, 192, 30 and 96 for 71, 72, 73 and 20, plus 210 and 123 for the two Cientifica
            ' rows. The matching total in the second block is 528.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Científico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ListaDeSemanas, 0)

            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 31, 0, "Cientifica", "Ciências Aplicadas", 123, ListaDeSemanas, 0)

        End If


        ' Second block, the 17 variant. It sends the same Area, Cid and decree text with the next
        ' key. The disciplines match the first block, but most seventh arguments are smaller: 192
        ' becomes 45, and 96 becomes 21 or 30.
        pkCurso = 9134 '2025
        Curso = "Cozinheiro/a"
        '17
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' A separate list instance from the first block's, so whatever happens to that list
            ' cannot reach these calls.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            ' Same third argument 21 and the same second arguments 13 to 16 as in the first block,
            ' each now paired with 45.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-SEE-HS-Serviço Cliente Hotelar
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Agendamento e Confirmação de Serviço
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Acolhimento do Cliente Hotelar
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Faturação e Pagamentos na Hotelaria
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ListaDeSemanas, 0)
            ' In this block, 71 and 72 both take 21, and 73 and 20 both take 30; in the first
            ' block they took 96, 192, 30 and 96.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)
            ' The Cientifica rows below take 45 and 21, compared with 210 and 123 in the first
            ' block. Together with 8 rows of 45 this gives the block total of 528.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Científico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaDeSemanas, 0)

            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 31, 0, "Cientifica", "Ciências Aplicadas", 21, ListaDeSemanas, 0)

        End If

    End Sub

    ''' <summary>
    ''' Builds the Operador/a de Informática pair with keys 9135 and 9136 and Cid 481. The call
    ''' sequence matches the Cozinheiro builder. The only differences are the Area, Curso and Cid
    ''' values, the component comments, and TIC discipline 431 in place of 31.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_OperadorInformatica()

        Dim Area As String = "Ciências Informáticas"
        Dim Curso As String = "Operador/a de Informática"
        Dim Cid As Integer = 481

        ' First key of the pair, sent with fifth argument 16. Its matrix rows run only if
        ' CriaCurriculosCEF_UC returns True.
        Dim pkCurso As Integer = 9135  '2024
        '16
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' Fresh list shared by all matrix calls of this block.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            ' The component rows reuse second arguments 13 to 16 with third argument 21, exactly
            ' as in the hotel courses. Only the comments name different components.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-SEE-CI-Tecnologias Digitais
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Rede de Computadores
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Programação Informática Básica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Suporte Informático
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaDeSemanas, 0)
            ' Same grouping as in every course: 72, 73 and 20 under "Cidadania e Sociedade", with
            ' 192, 30 and 96 in this block.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            ' The TIC row after this uses discipline 431, which is shared with the Eletrónica e
            ' Computadores builder.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Científico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ListaDeSemanas, 0)

            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 431, 0, "Cientifica", "Ciências Aplicadas", 123, ListaDeSemanas, 0)

        End If


        ' Second key, sent with fifth argument 17. It is requested even when the 9135 block was
        ' skipped.
        pkCurso = 9136 '2025
        Curso = "Operador/a de Informática"
        '17
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' New list for the 17 variant, kept apart from the first block's instance.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            ' Third argument 21 again for the four component rows, now with 45 as the seventh
            ' argument.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-SEE-CI-Tecnologias Digitais
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Rede de Computadores
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Programação Informática Básica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Suporte Informático
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ListaDeSemanas, 0)
            ' Same values as the Cozinheiro second block: 21 for 71 and 72, and 30 for 73 and 20.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)
            ' CTS 65 then takes 45 and TIC 431 takes 21, so the block total is also 528.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Científico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaDeSemanas, 0)

            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 431, 0, "Cientifica", "Ciências Aplicadas", 21, ListaDeSemanas, 0)

        End If

    End Sub

    ''' <summary>
    ''' Builds the Empregado/a de Restaurante/Bar pair with keys 9137 and 9138, using the same Area
    ''' and Cid 811 as the Cozinheiro builder. The Sociocultural part matches that builder line for
    ''' line. The TIC part is different: instead of one discipline, it adds four rows with second
    ''' arguments 13 to 16 and third argument 24 under "Cientifica".
    ''' </summary>
    Private Sub CriarNovoCursoCEF_EmpregadodeRestauranteBar()

        Dim Area As String = "Hotelaria e Restauração"
        Dim Curso As String = "Empregado/a de Restaurante/Bar"
        Dim Cid As Integer = 811

        ' First key, with fifth argument 16 like every first block in this class.
        Dim pkCurso As Integer = 9137  '2024
        '16
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' One list instance for every matrix call in this block.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            ' Component rows 13 to 16 with third argument 21 under "Sociocultural"; the same
            ' second arguments return below with 24.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-SEE-HS-Serviço Cliente Hotelar
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Agendamento e Confirmação de Serviço
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Acolhimento do Cliente Hotelar
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Faturação e Pagamentos na Hotelaria
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaDeSemanas, 0)
            ' Group and values match the other first blocks: 192 for 72, 30 for 73 and 96 for 20.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Cientifico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ListaDeSemanas, 0)

            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, 24, "Cientifica", "Ciências Aplicadas", 123, ListaDeSemanas, 0)
            ' These rows repeat second arguments 13 to 16 from the component rows above, now with
            ' third argument 24 and group "Cientifica". The course therefore gets two calls for
            ' each of 13 to 16, told apart only by the third argument and the strings. The order
            ' here is 15, 14, 16, 13, and each takes 123.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, 24, "Cientifica", "Ciências Aplicadas", 123, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, 24, "Cientifica", "Ciências Aplicadas", 123, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, 24, "Cientifica", "Ciências Aplicadas", 123, ListaDeSemanas, 0)

        End If

        ' Second key with fifth argument 17. It is tried regardless of the first block's result.
        pkCurso = 9138 '2025
        Curso = "Empregado/a de Restaurante/Bar"

        '17
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' Separate list for the 17 variant.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            ' Same third argument 21 for the Sociocultural component rows, each with 45.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-SEE-HS-Serviço Cliente Hotelar
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Agendamento e Confirmação de Serviço
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Acolhimento do Cliente Hotelar
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-HS-Processos de Faturação e Pagamentos na Hotelaria
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ListaDeSemanas, 0)
            ' 21 for 72, and 30 for 73 and 20, as in the other second blocks.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Científico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaDeSemanas, 0)
            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, 24, "Cientifica", "Ciências Aplicadas", 21, ListaDeSemanas, 0)
            ' The four TIC rows with third argument 24 each take 21 here. The seventh arguments in
            ' this block therefore add up to 360 + 21 + 21 + 30 + 30 + 45 + 4 × 21 = 591, instead
            ' of 528.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, 24, "Cientifica", "Ciências Aplicadas", 21, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, 24, "Cientifica", "Ciências Aplicadas", 21, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, 24, "Cientifica", "Ciências Aplicadas", 21, ListaDeSemanas, 0)

        End If

    End Sub

    ''' <summary>
    ''' Builds the Operador/a de Eletrónica e Computadores pair with keys 9139 and 9140 and Cid 523.
    ''' Apart from Area, Curso, Cid and the keys, every call matches the Operador/a de Informática
    ''' builder, including the component comments and TIC discipline 431.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_OperadorEletronicaComputadores()

        Dim Area As String = "Eletrónica e Automação"
        Dim Curso As String = "Operador/a de Eletrónica e Computadores"
        Dim Cid As Integer = 523

        ' First key with fifth argument 16; its matrix rows depend on the True result.
        Dim pkCurso As Integer = 9139 '2024
        '16
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' List shared by the calls of this block only.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            ' Third argument 21 for the four component rows, 13 to 16, each with 192.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-SEE-CI-Tecnologias Digitais
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Rede de Computadores
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Programação Informática Básica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Suporte Informático
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaDeSemanas, 0)
            ' Unlike the other first blocks, there is no blank line before discipline 20, but the
            ' calls and values are the same: 192, 30, 96.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Cientifico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ListaDeSemanas, 0)
            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 431, 0, "Cientifica", "Ciências Aplicadas", 123, ListaDeSemanas, 0)

        End If

        ' Second key with fifth argument 17, attempted even if the first failed.
        pkCurso = 9140 '2025
        Curso = "Operador/a de Eletrónica e Computadores"

        '17
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' New list for the 17 variant.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            ' Same component rows as above with 45 each.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-SEE-CI-Tecnologias Digitais
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Rede de Computadores
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Programação Informática Básica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-SEE-CI-Suporte Informático
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ListaDeSemanas, 0)
            ' 21 for 72, and 30 for 73 and 20; TIC 431 then takes 21.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Científico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaDeSemanas, 0)
            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 431, 0, "Cientifica", "Ciências Aplicadas", 21, ListaDeSemanas, 0)

        End If

    End Sub

    ''' <summary>
    ''' Builds the Operador/a de Fotografia pair with keys 9141 and 9142 and Cid 213. The TIC
    ''' discipline is 67, the same Cid and TIC discipline used by the Artes e Produções Gráficas
    ''' builder in Regular_2012494.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_OperadorFotografia()

        Dim Area As String = "Audiovisuais e Produção dos Media"
        Dim Curso As String = "Operador/a de Fotografia"
        Dim Cid As Integer = 213

        ' First key with fifth argument 16.
        Dim pkCurso As Integer = 9141 '2024
        '16
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' List shared by this block's matrix calls.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            ' Component rows 13 to 16 with 21, the same numbers as in every course; only the
            ' comments differ.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-AMPM-AF-Princípios da Fotografia
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-AF-Produção de fotografias
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-AF-Manipulação e Arquivo de Imagens
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-AF-Apresentação de Imagens
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaDeSemanas, 0)
            ' 192 for 72 and 30 for 73 in this block.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            ' Discipline 20 takes 96. CTS 65 and TIC 67 then take 210 and 123, giving the block
            ' total of 2283.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Científico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ListaDeSemanas, 0)
            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 67, 0, "Cientifica", "Ciências Aplicadas", 123, ListaDeSemanas, 0)

        End If

        ' Second key with fifth argument 17; it runs whatever the 9141 block returned.
        pkCurso = 9142 '2025
        Curso = "Operador/a de Fotografia"

        '17
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' Separate list for the 17 variant.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            ' Third argument 21 again, with 45 for each component row.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-AMPM-AF-Princípios da Fotografia
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-AF-Produção de fotografias
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-AF-Manipulação e Arquivo de Imagens
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-AF-Apresentação de Imagens
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ListaDeSemanas, 0)
            ' 21 for 72, and 30 for 73 and 20, as in every second block.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)
            ' CTS 65 and TIC 67 follow with 45 and 21, so this block also totals 528.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Científico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaDeSemanas, 0)
            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 67, 0, "Cientifica", "Ciências Aplicadas", 21, ListaDeSemanas, 0)

        End If

    End Sub


End Class
End Namespace
