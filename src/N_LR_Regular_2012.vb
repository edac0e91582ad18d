' Defines a series of database update steps for the INOVARMAIS database, each a class that
' inherits RegularHelper and implements IUpdateBD. Every class has the same shape: Bd names the
' target database, CreatedOn returns a fixed timestamp, Version returns a dotted label, Run hands
' the school key to the inherited MotherRun, and ChildRun overrides the base member with the work
' specific to that step. Curriculum steps register any new subjects with CriaDisciplina first,
' then create a course, and add its subject rows with CriaMatrizEDistribuicaoCurricular only when
' that creation returns True. Schema steps add columns with CriaCampo, and some check
' VerificaExisteCampoTabela first so that a rerun skips a column that is already there. One step
' adds a table with CriaTabela, and another hands all of its work to
' CriteriosAvaliacaoProfissional.
Imports LorroTix.DALENSINOBASICO
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
    ''' <summary>
    ''' Rotinas de update do modulo regular
    ''' </summary>
    ''' <remarks></remarks>
    Class Regular_2012257
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Every step in this module returns INOVARMAIS from the shared BdItem enumeration, so all
        ''' of their changes go to the same database.
        ''' </summary>
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        ''' <summary>
        ''' The getter builds the same constant DateTime on every read, so repeated reads compare
        ''' equal.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2016, 9, 30, 17, 24, 0)
            End Get
        End Property

        ''' <summary>
        ''' Entry point required by IUpdateBD. It adds no logic of its own and passes the school key
        ''' unchanged to the inherited MotherRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' ChildRun takes pkEscola but does not use it, so the subjects and courses created below
        ''' do not depend on which school key was passed in.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Curso_AgenteGeriatria()
        End Sub

        ''' <summary>
        ''' Agente em Geriatria
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub Curso_AgenteGeriatria()
            ' These two course keys are passed to a course-creation call and then to every matrix
            ' row of the matching block. The values 599 and 600 must match the keys used in the
            ' calls below.
            Dim CPF = 599
            Dim CEF = 600

            ' The four new subjects, keys 980 to 983, are registered before either course block
            ' because the technological rows in both blocks refer to these keys. Each call passes
            ' the same abbreviation as its third and fourth arguments, followed by 1 and True.
            CriaDisciplina(980, "Acompanhamento e Animação da Pessoa Idosa", "A.A.P.I.", "A.A.P.I.", 1, True)
            CriaDisciplina(981, "Prestação de Cuidados à Pessoa Idosa no Domícilio", "P.C.P.I.D.", "P.C.P.I.D.", 1, True)
            CriaDisciplina(982, "Prestação de cuidados à Pessoa Idosa em Lares e Centros de Dia", "P.C.P.I.L.", "P.C.P.I.L.", 1, True)
            CriaDisciplina(983, "Prestação de Cuidados à Pessoa Idosa em Instituições de Saúde", "P.C.P.I.I.S.", "P.C.P.I.I.S.", 1, True)

            ' The rows below are added only when this creation call returns True. A False result
            ' skips every row in the block, and the second course is still attempted afterwards.
            If CriaCurriculosCEF("Agente em Geriatria", "Trabalho Social e Orientação", 38, CPF, 16, 762191, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then 'CARGA HORARIA RECONHECIDA PELA DGEST, offcode=0
                ' One empty list is created per block and passed to every row of that block.
                ' Nothing in this method adds items to it.
                Dim listInt As New List(Of Double)
                'Formação Sociocultural
                CriaMatrizEDistribuicaoCurricular(CPF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                ' Subjects 13 to 16 pass 21 as the third argument, while every other row in both
                ' blocks passes 0.
                CriaMatrizEDistribuicaoCurricular(CPF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listInt, 0)
                ' The sociocultural hours in this block add up to 1374: six rows of 192, two of 96
                ' and one of 30.
                CriaMatrizEDistribuicaoCurricular(CPF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, listInt, 0)
                'Formação Científica
                CriaMatrizEDistribuicaoCurricular(CPF, 65, 0, "Cientifica", "Ciências Aplicadas", 210, listInt, 0)
                ' The scientific rows total 333 hours: 210 for subject 65 plus 123 for subject 70.
                CriaMatrizEDistribuicaoCurricular(CPF, 70, 0, "Cientifica", "Ciências Aplicadas", 123, listInt, 0)
                'Formação Tecnológica
                CriaMatrizEDistribuicaoCurricular(CPF, 980, 0, "Tecnológica", "Tecnologias Específicas", 227, listInt, 0)
                ' These technological rows use the subjects registered at the top of the method.
                ' With 227 hours on subject 980, the four rows add up to 227 + 175 + 175 + 155 =
                ' 732.
                CriaMatrizEDistribuicaoCurricular(CPF, 981, 0, "Tecnológica", "Tecnologias Específicas", 175, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF, 982, 0, "Tecnológica", "Tecnologias Específicas", 175, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF, 983, 0, "Tecnológica", "Tecnologias Específicas", 155, listInt, 0)

            End If


            ' The second course repeats every argument of the first creation call except the key
            ' (CEF instead of CPF) and the fifth argument (17 instead of 16).
            If CriaCurriculosCEF("Agente em Geriatria", "Trabalho Social e Orientação", 38, CEF, 17, 762191, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then 'CARGA HORARIA RECONHECIDA PELA DGEST, offcode=0
                ' A separate empty list is created for this block, so the two blocks never share a
                ' list instance.
                Dim listInt As New List(Of Double)
                'Formação Sociocultural
                CriaMatrizEDistribuicaoCurricular(CEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listInt, 0)
                ' Hours in this block are much lower than in the first one for the sociocultural
                ' and scientific rows. For example, subject 13 gets 45 here against 192 above,
                ' while subject 73 keeps 30.
                CriaMatrizEDistribuicaoCurricular(CEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listInt, 0)
                ' The sociocultural total here is 45 × 5 + 21 + 21 + 30 + 30 = 327.
                CriaMatrizEDistribuicaoCurricular(CEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, listInt, 0)
                'Formação Científica
                CriaMatrizEDistribuicaoCurricular(CEF, 65, 0, "Cientifica", "Ciências Aplicadas", 45, listInt, 0)
                ' The scientific hours are 45 + 21 = 66, against 333 in the first block.
                CriaMatrizEDistribuicaoCurricular(CEF, 70, 0, "Cientifica", "Ciências Aplicadas", 21, listInt, 0)
                'Formação Tecnológica
                CriaMatrizEDistribuicaoCurricular(CEF, 980, 0, "Tecnológica", "Tecnologias Específicas", 227, listInt, 0)
                ' The technological hours are the same as in the first block, 732 in total across
                ' subjects 980 to 983.
                CriaMatrizEDistribuicaoCurricular(CEF, 981, 0, "Tecnológica", "Tecnologias Específicas", 175, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CEF, 982, 0, "Tecnológica", "Tecnologias Específicas", 175, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CEF, 983, 0, "Tecnológica", "Tecnologias Específicas", 155, listInt, 0)

            End If
        End Sub

        ''' <summary>
        ''' The version label repeats the numeric suffix of the class name, and the same holds for
        ''' every class in this module.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.257"
        End Function
    End Class

    ''' <summary>
    ''' Adds one subject and two courses that share most of their rows. The courses differ in their
    ''' key, in the fourth argument of CriarCursoProfissionalizante, in the subject and hours of the
    ''' first row, and in the length of the array passed to every row.
    ''' </summary>
    Class Regular_2012260
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2016, 10, 17, 18, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Subject 988 is created first because the opening row of the first course refers to it.
        ''' The second course uses subject 868 in that position, and this step does not create 868.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The local names contain 60 and 61, but the keys themselves are 603 and 604.
            Dim Curso60 = 603
            Dim Curso61 = 604
            CriaDisciplina(988, "Formação para a Integração", "Form. Int.", "F.I.", 1, True)

            ' Rows are added only when course creation returns True. The hours here sum to 3696:
            ' 200 + 1600 + 96 + four rows of 150 + 1200.
            If CriarCursoProfissionalizante("Curso Geral", "Curso Geral", Curso60, 43) Then
                ' Every row in this block passes an empty string as the fifth argument and a
                ' two-element array of zeros.
                CriaMatrizEDistribuicaoCurricular(Curso60, 988, 0, "Formação para a Integração", "", 200, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso60, 174, 0, "Formação Tecnológica", "", 1600, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso60, 20, 0, "Formação Base", "", 96, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso60, 867, 0, "Formação Base", "", 150, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso60, 864, 0, "Formação Base", "", 150, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso60, 866, 0, "Formação Base", "", 150, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso60, 71, 0, "Formação Base", "", 150, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso60, 502, 0, "Formação Base", "", 1200, {0, 0}, 0)
            End If

            ' This call uses the same name and area as the block above, with 44 instead of 43. The
            ' hours sum to 3521, because the first row gives 25 hours to subject 868 instead of
            ' 200 to subject 988.
            If CriarCursoProfissionalizante("Curso Geral", "Curso Geral", Curso61, 44) Then
                ' Rows in this block pass a three-element array of zeros where the previous block
                ' passed two elements.
                CriaMatrizEDistribuicaoCurricular(Curso61, 868, 0, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso61, 174, 0, "Formação Tecnológica", "", 1600, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso61, 20, 0, "Formação Base", "", 96, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso61, 867, 0, "Formação Base", "", 150, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso61, 864, 0, "Formação Base", "", 150, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso61, 866, 0, "Formação Base", "", 150, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso61, 71, 0, "Formação Base", "", 150, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso61, 502, 0, "Formação Base", "", 1200, {0, 0, 0}, 0)
            End If

        End Sub

        Public Overrides Function Version() As String
            Return "2012.260"
        End Function
    End Class
    Class Regular_2012266
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' The method returns early when D_Configuracao already has a URLSige column, so running
        ''' the step a second time does not try to add the column again.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            If VerificaExisteCampoTabela("D_Configuracao", "URLSige") Then
                Exit Sub
            End If
            ' The last argument here is a literal of two single quotes, where other CriaCampo
            ' calls in this module pass Nothing or 0.
            CriaCampo("URLSige", "D_Configuracao", BDs.DataType.VARCHAR_255, "''")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.266"
        End Function

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2016, 12, 12, 14, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
    End Class
    Class Regular_2012267
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' None of the calls in this method checks whether the column already exists first. What
        ''' happens on a rerun therefore depends entirely on how CriaCampo handles an existing
        ''' column.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' M_LinhaMatriculaNotas receives six VARCHAR_255 columns: Nota1 to Nota3 and
            ' NotaProposta1 to NotaProposta3, each ending in PFantasia.
            CriaCampo("Nota1PFantasia", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("Nota2PFantasia", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("Nota3PFantasia", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NotaProposta1PFantasia", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NotaProposta2PFantasia", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NotaProposta3PFantasia", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_255, Nothing)

            ' The intercalares table receives the same six column names and types as
            ' M_LinhaMatriculaNotas.
            CriaCampo("Nota1PFantasia", "M_LinhaMatriculaNotasIntercalares", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("Nota2PFantasia", "M_LinhaMatriculaNotasIntercalares", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("Nota3PFantasia", "M_LinhaMatriculaNotasIntercalares", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NotaProposta1PFantasia", "M_LinhaMatriculaNotasIntercalares", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NotaProposta2PFantasia", "M_LinhaMatriculaNotasIntercalares", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NotaProposta3PFantasia", "M_LinhaMatriculaNotasIntercalares", BDs.DataType.VARCHAR_255, Nothing)

            ' M_AdicaoCurriculoAluno receives only the three Nota columns, without the
            ' NotaProposta ones.
            CriaCampo("Nota1PFantasia", "M_AdicaoCurriculoAluno", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("Nota2PFantasia", "M_AdicaoCurriculoAluno", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("Nota3PFantasia", "M_AdicaoCurriculoAluno", BDs.DataType.VARCHAR_255, Nothing)

            ' This is the only column in the step typed VARCHAR_8000, and the only one added to
            ' D_TabelaAvaliacaoQuantitativaQualitativa.
            CriaCampo("NotasFantasia", "D_TabelaAvaliacaoQuantitativaQualitativa", BDs.DataType.VARCHAR_8000, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.267"
        End Function

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2016, 12, 13, 14, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
    End Class
    Class Regular_2012270
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2017, 1, 26, 17, 24, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The column is added only when VerificaExisteCampoTabela reports it missing, so a
            ' rerun skips it. Both columns in this step are INT and pass 0 as the last argument.
            If Not VerificaExisteCampoTabela("P_SumariosActividadesNaoLectivasFaltas", "FK_SumarioActividadeNaoLectiva") Then
                CriaCampo("FK_SumarioActividadeNaoLectiva", "P_SumariosActividadesNaoLectivasFaltas", BDs.DataType.INT, 0)
            End If

            ' The second column is checked on its own, so an existing first column does not stop
            ' this one from being added, and the reverse also holds.
            If Not VerificaExisteCampoTabela("P_SumariosActividadesNaoLectivasFaltas", "FK_ProfessorActividadeNaoLectiva_New") Then
                CriaCampo("FK_ProfessorActividadeNaoLectiva_New", "P_SumariosActividadesNaoLectivasFaltas", BDs.DataType.INT, 0)
            End If
        End Sub

        Public Overrides Function Version() As String
            Return "2012.270"
        End Function
    End Class
    Class Regular_2012277
        Inherits RegularHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2017, 7, 20, 17, 30, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' All the work goes to a new CriteriosAvaliacaoProfissional instance. Its Run takes no
        ''' arguments, so pkEscola is not passed on.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim crit As New CriteriosAvaliacaoProfissional
            crit.Run()
        End Sub

        Public Overrides Function Version() As String
            Return "2012.277"
        End Function
    End Class
    Class Regular_2012280
        Inherits RegularHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2017, 8, 11, 17, 30, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Creates two courses, keys 620 and 621, each with nine sociocultural rows and two
        ''' scientific rows. Neither course gets technological rows in this step.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim CPF62 = 620
            Dim CPF63 = 621
            ' Rows follow only when creation returns True. The sociocultural hours total 1374,
            ' matching the first course of Regular_2012257, and the scientific hours are 210 + 123
            ' = 333.
            If CriaCurriculosCEF("Assistente de Cuidados de Beleza", "Cuidados de Beleza", 29, CPF62, 17, 815342, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then 'CARGA HORARIA RECONHECIDA PELA DGEST, offcode=0
                Dim listInt As New List(Of Double)

                CriaMatrizEDistribuicaoCurricular(CPF62, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF62, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF62, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF62, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF62, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF62, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF62, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF62, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF62, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, listInt, 0)

                CriaMatrizEDistribuicaoCurricular(CPF62, 65, 0, "Cientifica", "Ciências Aplicadas", 210, listInt, 0)
                ' Subject 32 takes the 123 hours that subject 70 held in the matching row of
                ' Regular_2012257.
                CriaMatrizEDistribuicaoCurricular(CPF62, 32, 0, "Cientifica", "Ciências Aplicadas", 123, listInt, 0)
            End If
            ' The row set is identical to the previous course. Only the name, area, third
            ' argument, key and sixth argument of the creation call differ.
            If CriaCurriculosCEF("Eletricista de Instalações", "Eletricidade e Energia", 12, CPF63, 17, 522060, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then 'CARGA HORARIA RECONHECIDA PELA DGEST, offcode=0
                Dim listInt As New List(Of Double)

                CriaMatrizEDistribuicaoCurricular(CPF63, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF63, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF63, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF63, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF63, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF63, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF63, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF63, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF63, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, listInt, 0)

                CriaMatrizEDistribuicaoCurricular(CPF63, 65, 0, "Cientifica", "Ciências Aplicadas", 210, listInt, 0)
                CriaMatrizEDistribuicaoCurricular(CPF63, 32, 0, "Cientifica", "Ciências Aplicadas", 123, listInt, 0)
            End If
        End Sub

        Public Overrides Function Version() As String
            Return "2012.280"
        End Function
    End Class
    Class Regular_2012282
        Inherits RegularHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2017, 9, 11, 17, 30, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Subject 530 passes False as the last argument. Every other subject created in this
        ''' module passes True.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaDisciplina(530, "Atividades Económicas", "Ativ. Econ.", "AE", 1, False)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.282"
        End Function
    End Class
    Class Regular_2012285
        Inherits RegularHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2017, 9, 27, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' These column types are raw SQL strings rather than BDs.DataType values, and the
            ' table name comes from Tables.ProfessorSumario instead of a literal. Both columns are
            ' declared NULL.
            CriaCampo("DeletedOn", Tables.ProfessorSumario, "DATETIME NULL", Nothing)
            CriaCampo("DeletedBy", Tables.ProfessorSumario, "VARCHAR(250) NULL", Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.285"
        End Function
    End Class
    Class Regular_2012291
        Inherits RegularHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2017, 10, 16, 17, 30, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Two BIT columns are added to P_ProfessorSumario before the new table is created.
            ' Neither call checks for an existing column first.
            CriaCampo("SemNumeracao", "P_ProfessorSumario", BDs.DataType.BIT, Nothing)
            CriaCampo("NumeracaoCanceladaPelaGestao", "P_ProfessorSumario", BDs.DataType.BIT, Nothing)

            ' The dictionary maps each column name to its BDs.DataType and is handed to
            ' CriaTabela. Both of its entries are INT.
            Dim jsonStruct As New Dictionary(Of String, BDs.DataType)
            jsonStruct("FK_Sumario") = BDs.DataType.INT
            jsonStruct("FK_Motivo") = BDs.DataType.INT

            CriaTabela("P_SumarioMotivoNaoNumerado", jsonStruct, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.291"
        End Function
    End Class
    Class Regular_2012292
        Inherits RegularHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2017, 10, 18, 16, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The field name is kept in one variable so that the column added by CriaCampo and the
            ' column set by the UPDATE cannot drift apart.
            Dim campo As String = "IniciadoEm"
            ' The Boolean returned by CriaCampo decides whether the copy below runs. When it is
            ' False, the new column is left as CriaCampo created it.
            Dim existe As Boolean = CriaCampo(campo, Tables.FichaApoio, BDs.DataType.DATETIME, Nothing)

            If existe Then
                ' The UPDATE has no WHERE clause, so every row of the FichaApoio table gets
                ' IniciadoEm set from its own AceiteEm value. For example, a row whose AceiteEm
                ' holds a timestamp ends up with that same timestamp in IniciadoEm.
                Dim query As String = "UPDATE " & Tables.FichaApoio & " SET " & campo & " = " & DALENSINOBASICO.FichaApoio.Columns.AceiteEm

                ' The query contains no placeholders, so SQL.EmptyParam is passed as the parameter
                ' argument.
                SQL.X(Core.Shared.BdItem.INOVARMAIS, query, SQL.EmptyParam)
            End If
        End Sub
        Public Overrides Function Version() As String
            Return "2012.292"
        End Function
    End Class
    Class Regular_2012303
        Inherits RegularHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.INOVARMAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2017, 12, 14, 14, 0, 0)
            End Get
        End Property
        ''' <summary>
        ''' In this class Version is declared before Run. Member order within a class has no effect
        ''' on behaviour.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.303"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Creates two courses, keys 627 and 628, with the same sixteen subject rows and hours. No
        ''' subject is registered in this step; subject 988 is the one created by Regular_2012260.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim Curso64 = 627
            Dim Curso65 = 628


            ' Rows are added only when creation returns True. The hours sum to 2375, of which 875
            ' belong to the technological row for subject 174.
            If CriarCursoProfissionalizante("Empregado/a de Restaurante/Bar", "Hotelaria e Restauração", Curso64, 43) Then
                CriaMatrizEDistribuicaoCurricular(Curso64, 859, 0, "Formação para a Integração", "", 50, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 860, 0, "Formação para a Integração", "", 25, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 861, 0, "Formação para a Integração", "", 50, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 862, 0, "Formação para a Integração", "", 25, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 863, 0, "Formação para a Integração", "", 25, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 865, 0, "Formação Base", "", 50, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 988, 0, "Formação para a Integração", "", 200, {0, 0}, 0) 'Formacao para a Integracao
                ' This row passes a three-element array, while every other row in this block
                ' passes two elements.
                CriaMatrizEDistribuicaoCurricular(Curso64, 868, 0, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 20114, 0, "Formação Base", "", 40, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 174, 0, "Formação Tecnológica", "", 875, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 20, 0, "Formação Base", "", 100, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 867, 0, "Formação Base", "", 100, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 864, 0, "Formação Base", "", 200, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 866, 0, "Formação Base", "", 200, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 71, 0, "Formação Base", "", 200, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso64, 502, 0, "Formação Base", "", 210, {0, 0}, 0)
            End If

            ' This block has the same subjects and hours as the previous one, again 2375 in total.
            ' The fourth creation argument is 44 instead of 43.
            If CriarCursoProfissionalizante("Empregado/a de Restaurante/Bar", "Hotelaria e Restauração", Curso65, 44) Then
                CriaMatrizEDistribuicaoCurricular(Curso65, 859, 0, "Formação para a Integração", "", 50, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 860, 0, "Formação para a Integração", "", 25, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 861, 0, "Formação para a Integração", "", 50, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 862, 0, "Formação para a Integração", "", 25, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 863, 0, "Formação para a Integração", "", 25, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 865, 0, "Formação Base", "", 50, {0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 988, 0, "Formação para a Integração", "", 200, {0, 0}, 0) 'Formacao para a Integracao
                ' From this row on, the block passes three-element arrays. The seven rows above it
                ' pass two elements.
                CriaMatrizEDistribuicaoCurricular(Curso65, 868, 0, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 20114, 0, "Formação Base", "", 40, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 174, 0, "Formação Tecnológica", "", 875, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 20, 0, "Formação Base", "", 100, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 867, 0, "Formação Base", "", 100, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 864, 0, "Formação Base", "", 200, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 866, 0, "Formação Base", "", 200, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 71, 0, "Formação Base", "", 200, {0, 0, 0}, 0)
                CriaMatrizEDistribuicaoCurricular(Curso65, 502, 0, "Formação Base", "", 210, {0, 0, 0}, 0)
            End If

        End Sub
    End Class
End Namespace
