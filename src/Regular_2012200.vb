Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data


Namespace LorroTix

''' <summary>
''' Upgrade step for the Ensino_Basico database. It adds subjects, one subject type, and ten courses
''' with their curriculum matrix, yearly distribution and subject-type links. Every row is stamped
''' with 'INOVAR+AZ' and GETDATE().
''' </summary>
Friend Class Regular_2012200
    Inherits RegularHelper
    Implements IUpdateBD

#Region "IUpdateBD Implementation"

#Region "Bd"

    ''' <summary>
    ''' Every query in this class uses the Basico connection, which matches the database named here.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ensino_Basico
        End Get
    End Property

#End Region 'Bd

#Region "CreatedOn"

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 1, 8, 17, 35, 0)
        End Get
    End Property

#End Region 'CreatedOn

#Region "Run"

    ''' <summary>
    ''' ChildRun is not called here. Run hands over to MotherRun from RegularHelper, which decides
    ''' how ChildRun is executed.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

#Region "ChildRun"

    'Salvo alguma excepcao, nao adianta fazer inserts de estrutura.
    'Salvo alguma excepcao tipo Trigger,etc..., para fazer updates ou inserts pontuais usar metodo ChildRunSeguro
    'Salvo alguma excepcao, USAR SEMPRE Versionamento Framework para ChildRun
    'Query com encoding UTF8 é ideal para evitar problemas com acentuação
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The matrices below refer to subjects in this range (664 and 671 in course 503, 673 in
        ' 506, 681 in 509). These subjects are therefore created before any course.
        CriaDisciplina(664, "Aplicações Tecnológicas", "Aplic. Tec.", "AT", 1, True)
        CriaDisciplina(665, "Comunicação de Dados", "Com. Dados", "CD", 1, True)
        CriaDisciplina(666, "Comunicação Visual", "Com. Visual", "CV", 1, True)
        CriaDisciplina(667, "Direito Fiscal ou Comunitário", "Dir. Fis. Comun.", "DFC", 1, True)
        CriaDisciplina(668, "Electrónica Analógica", "Elect. Anal.", "EA", 1, True)
        CriaDisciplina(669, "Electrónica Digital", "Elect. Dig.", "ED", 1, True)
        CriaDisciplina(670, "Electrónica Industrial", "Elect. Indust.", "EI", 1, True)
        CriaDisciplina(671, "Electrotecnia e Máquinas Eléctricas", "Elect. Máq. Eléct.", "EME", 1, True)
        CriaDisciplina(672, "História Contemporânea", "Hist. Cont.", "HC", 1, True)
        CriaDisciplina(673, "Informática Aplicada à Gestão e à Contabilidade", "Inf. Aplic. Gest. Contab.", "IAGC", 1, True)
        CriaDisciplina(674, "Laboratórios de Electrotecnia e Electrónica", "Lab. Elect. Elect.", "LEE", 1, True)
        CriaDisciplina(675, "Laboratórios Multimédia", "Lab. Mult.", "LM", 1, True)
        CriaDisciplina(676, "Modelação Gráfica", "Mod. Gráf.", "MG", 1, True)
        CriaDisciplina(677, "Património Construído", "Pat. Const.", "PC", 1, True)
        CriaDisciplina(678, "Redes e Serviços de Apoio às Organizações", "Red. Serv. Ap. Org.", "RSAO", 1, True)
        CriaDisciplina(679, "Robótica e Automação Industrial", "Rob. Autom. Indust.", "RAI", 1, True)
        CriaDisciplina(680, "Sistemas Multimédia", "Sist. Mult.", "SM", 1, True)
        CriaDisciplina(681, "Tecnologias e Materiais de Construção", "Tec. Mat. Const.", "TMC", 1, True)

        ' This adds one row to C_TipoDisciplinaSecundario with no existence check. Every run of
        ' the step adds another row with this Designacao.
        Const q As String = "INSERT INTO C_TipoDisciplinaSecundario ([Designacao],[CreatedOn],[CreatedBy],[ModifiedOn],[ModifiedBy]) VALUES ('CT_Cientifico_Opcao', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, q, InovarMais.Core.SQL.EmptyParam)

        ' The courses are independent of each other. Each one only needs the subjects above, so
        ' their order does not matter among themselves.
        CriaCurso501()
        CriaCurso502()
        CriaCurso503()
        CriaCurso504()
        CriaCurso505()
        CriaCurso506()
        CriaCurso507()
        CriaCurso508()
        CriaCurso509()
        CriaCurso510()
    End Sub

    Private Sub CriaCurso501()
        ' If code 501 already exists, the existing course key comes back and the matrix rows below
        ' attach to it.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Análises Químico-Biológicas", "", 501)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz11
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        ' LE II has 90 in each year, giving a total of 270 and three distribution rows with Ordem
        ' 1, 2 and 3.
        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        ' LE III has no load in the first year, so its first distribution row is FK_Ano 15 with
        ' Ordem 1.
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 13, 31, 270, 270, 270)) 'EMC (298.3 Horas) = 5.7x52.5 = 299.25
        lDisciplinas.Add(New Matriz(215, 0, "Científica", 14, 31, 270, 270, 270)) 'FQ (262.5 Horas) = 5x52.5 = 262.5

        lDisciplinas.Add(New Matriz(186, 0, "Científica", 15, 32, 270, 270, 0)) 'Biologia e Geologia (196.9 Horas) = 3.75x52.5 = 196.88

        '39.84 - (5.7 + 5 + 3.75)/3 = 12.5
        lDisciplinas.Add(New Matriz(646, 0, "Tecnológica", 16, 33, 135, 180, 0)) 'Animação Cultural(74 Horas) = 1.33x35+1.467x35+1.233x35... M10=1,333 M11=1,467 M12=1,233
        lDisciplinas.Add(New Matriz(600, 0, "Tecnológica", 17, 33, 180, 135, 0)) 'Animação Juvenil(67.3 Horas) = 1.233x35+1.333x35+1.467x35... M10=1,233 M11=1,333 M12=1,467
        lDisciplinas.Add(New Matriz(644, 0, "Tecnológica", 18, 33, 135, 135, 0)) 'Expressões Lúdicas(70.7 Horas) = 1.3x35+1.4x35+1.3x35 ... M10=1,3 M11=1,4 M12=1,3
        lDisciplinas.Add(New Matriz(416, 0, "Tecnológica", 19, 33, 90, 0, 0)) 'Relações Humanas II(20 Horas) = 0.571x35

        '17.6 - (3.5 + 3.267 + 2.1 + 0.571)/4 = 2.125
        lDisciplinas.Add(New Matriz(619, 0, "Tecnológica", 20, 33, 0, 0, 180)) 'Animação e Recursos Humanos (63 Horas) = 1.5x42
        lDisciplinas.Add(New Matriz(593, 0, "Tecnológica", 21, 33, 0, 0, 90)) 'Antropologia Desportiva II (31.5 Horas) = 1.5x21
        lDisciplinas.Add(New Matriz(632, 0, "Tecnológica", 22, 33, 0, 0, 90)) 'Competição II (31.5 Horas) = 1.5x21
        lDisciplinas.Add(New Matriz(598, 0, "Tecnológica", 23, 33, 0, 0, 270)) 'Jogos Desportivos Colectivos II (68.25 Horas) = 1.625x42
        lDisciplinas.Add(New Matriz(649, 0, "Tecnológica", 24, 33, 0, 0, 270)) 'Jogos Tradicionais II (68.25 Horas) = 1.625x42

        ' Estágio uses the same subject, Ordem 25 and type 33 in every course, with its whole load
        ' of 450 in the last year.
        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        '64 - (3 + 1.5 + 1.5 + 1.625 + 1.625)/5 = 10.75

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

    Private Sub CriaCurso502()
        ' Only the course name and code differ from the other course methods. The curriculum is
        ' built the same way in each.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Animação e Gestão Desportiva", "", 502)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz1
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 13, 31, 270, 270, 270)) 'EMC (298.3 Horas) = 5.7x52.5 = 299.25
        lDisciplinas.Add(New Matriz(215, 0, "Científica", 14, 31, 270, 270, 270)) 'FQ (262.5 Horas) = 5x52.5 = 262.5

        lDisciplinas.Add(New Matriz(203, 0, "Científica", 15, 32, 270, 270, 0)) 'TIC (146.3 Horas) = 2.786x52.5 = 146.25

        '41.84 - (5.7 + 5 + 2.786)/3 = 14

        lDisciplinas.Add(New Matriz(538, 0, "Tecnológica", 16, 33, 180, 180, 180)) 'Desportos Adaptados (84 Horas) = 2x42
        lDisciplinas.Add(New Matriz(539, 0, "Tecnológica", 17, 33, 180, 180, 180)) 'Desportos de Combate (84 Horas) = 2x42
        lDisciplinas.Add(New Matriz(540, 0, "Tecnológica", 18, 33, 180, 90, 90)) 'Desportos de Raquetes (57 Horas) = 2x19

        lDisciplinas.Add(New Matriz(541, 0, "Tecnológica", 19, 33, 0, 0, 180)) 'Recreação (21 Horas) = 1x21

        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

    Private Sub CriaCurso503()
        ' The course key comes from the Codigo_Interno lookup, so re-running finds the existing
        ' course.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Electrónica Industrial e Automação", "", 503)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz 30
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 13, 31, 270, 270, 270)) 'EMC (298.3 Horas) = 5.7x52.5 = 299.25
        lDisciplinas.Add(New Matriz(215, 0, "Científica", 14, 31, 270, 270, 270)) 'FQ (262.5 Horas) = 5x52.5 = 262.5

        'matematica A 3.75
        lDisciplinas.Add(New Matriz(186, 0, "Científica", 15, 35, 270, 270, 0)) 'Biologia e Geologia (196.9 Horas) = 3.75x52.5 = 196.88
        ' Two scientific subjects share Ordem 15 and type 35 here. Their subject ids differ, so
        ' the readback in CriaMatrizes still finds each row.
        lDisciplinas.Add(New Matriz(543, 0, "Científica", 15, 35, 270, 270, 0)) 'Matemática Aplicada (262.5 Horas) = 5x52.5 = 262.5

        '45 - (5.7 + 5 + 5)/3 = 29.667
        lDisciplinas.Add(New Matriz(671, 0, "Tecnológica", 16, 33, 270, 270, 0)) 'Electrotecnia e Máquinas Eléctricas (157.8 Horas) = 4,5x35 = 157,5
        lDisciplinas.Add(New Matriz(664, 0, "Tecnológica", 17, 33, 180, 180, 0)) 'Aplicações Tecnológicas (126 Horas) = 3x42 = 126
        lDisciplinas.Add(New Matriz(657, 0, "Tecnológica", 18, 33, 180, 0, 0)) 'Tecnologia dos Materiais (63 Horas) = 3x21

        ' Three technological subjects share Ordem 19, with loads only in the later years. For 679
        ' (0, 90, 270) the rows are FK_Ano 15 with Ordem 1 and FK_Ano 16 with Ordem 2.
        lDisciplinas.Add(New Matriz(679, 0, "Tecnológica", 19, 33, 0, 90, 270)) 'Robótica e Automação Industrial (136.5 Horas) = 3.25x42
        lDisciplinas.Add(New Matriz(669, 0, "Tecnológica", 19, 33, 0, 0, 180)) 'Electrónica Digital (63 Horas) = 3x21
        lDisciplinas.Add(New Matriz(670, 0, "Tecnológica", 19, 33, 0, 0, 180)) 'Electrónica Industrial (63 Horas) = 3X21

        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        '46.25 - (4.5 + 3 + 3 + 3.25 + 3 + 3)/6 = 10.25

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

    Private Sub CriaCurso504()
        ' Same pattern as 503, with its own technological subjects.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Electrónica e Telecomunicações", "", 504)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz 35 (-2.5)
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 13, 31, 270, 270, 270)) 'EMC (298.3 Horas) = 5.7x52.5 = 299.25
        lDisciplinas.Add(New Matriz(215, 0, "Científica", 14, 31, 270, 270, 270)) 'FQ (262.5 Horas) = 5x52.5 = 262.5

        'matematica A 3.75
        lDisciplinas.Add(New Matriz(186, 0, "Científica", 15, 35, 270, 270, 0)) 'Biologia e Geologia (196.9 Horas) = 3.75x52.5 = 196.88
        lDisciplinas.Add(New Matriz(543, 0, "Científica", 15, 35, 270, 270, 0)) 'Matemática Aplicada (262.5 Horas) = 5x52.5 = 262.5

        '45 - (5.7 + 5 + 5)/3 = 29.667
        lDisciplinas.Add(New Matriz(668, 0, "Tecnológica", 16, 33, 270, 180, 0)) 'Electrónica Analógica 47.4 Horas = 5,1x42
        lDisciplinas.Add(New Matriz(674, 0, "Tecnológica", 17, 33, 180, 180, 0)) 'LEE (126 Horas) = 3X42
        lDisciplinas.Add(New Matriz(657, 0, "Tecnológica", 18, 33, 180, 0, 0)) 'TM (63 Horas) = 3x21

        lDisciplinas.Add(New Matriz(654, 0, "Tecnológica", 19, 33, 0, 180, 270)) 'PA (136.5 Horas) = 3,25x42
        lDisciplinas.Add(New Matriz(665, 0, "Tecnológica", 19, 33, 0, 0, 90)) 'CD (31.5 Horas) = 1.5x21
        lDisciplinas.Add(New Matriz(253, 0, "Tecnológica", 19, 33, 0, 0, 270)) 'Pedagógica (68.25 Horas) = 1.625x42

        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        '46.25 - (4.5 + 3 + 3 + 3.25 + 1.5 + 1.625)/6 = 4.125

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

    Private Sub CriaCurso505()
        ' Same pattern as 503, with its own technological subjects.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Informática e Tecnologias Multimédia", "", 505)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz 30
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 13, 31, 270, 270, 270)) 'EMC (298.3 Horas) = 5.7x52.5 = 299.25
        lDisciplinas.Add(New Matriz(215, 0, "Científica", 14, 31, 270, 270, 270)) 'FQ (262.5 Horas) = 5x52.5 = 262.5

        'matematica A 3.75
        lDisciplinas.Add(New Matriz(186, 0, "Científica", 15, 35, 270, 270, 0)) 'Biologia e Geologia (196.9 Horas) = 3.75x52.5 = 196.88
        lDisciplinas.Add(New Matriz(543, 0, "Científica", 15, 35, 270, 270, 0)) 'Matemática Aplicada (262.5 Horas) = 5x52.5 = 262.5

        '45 - (5.7 + 5 + 5)/3 = 29.667
        lDisciplinas.Add(New Matriz(544, 0, "Tecnológica", 16, 33, 270, 180, 0)) 'Criação Multimédia (105.7 Horas) = 3,0xx35 = 39,25
        lDisciplinas.Add(New Matriz(545, 0, "Tecnológica", 17, 33, 180, 180, 0)) 'DW (74 Horas) = 2x35+1,5x21 = 76
        lDisciplinas.Add(New Matriz(416, 0, "Tecnológica", 18, 33, 180, 0, 0)) 'Relações Humanas (63 Horas) = 3x21

        lDisciplinas.Add(New Matriz(546, 0, "Tecnológica", 19, 33, 0, 180, 180)) 'DBD (136.5 Horas) = 3.25x42
        lDisciplinas.Add(New Matriz(547, 0, "Tecnológica", 19, 33, 0, 0, 180)) 'SI (63 Horas) = 3x21
        lDisciplinas.Add(New Matriz(548, 0, "Tecnológica", 19, 33, 0, 0, 270)) 'TSI (68.25 Horas) = 3,25x21

        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        '45.75 - (4.5 + 3 + 3 + 3 + 3.25 + 3 + 3)/7 = 6.536

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

    Private Sub CriaCurso506()
        ' Same pattern; this course adds the 665–681 range subjects 673 and 667.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Contabilidade e Gestão Empresarial", "", 506)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz 55 (-2)
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 13, 31, 270, 270, 270)) 'EMC (298.3 Horas) = 5.7x52.5 = 299.25
        lDisciplinas.Add(New Matriz(215, 0, "Científica", 14, 31, 270, 270, 270)) 'FQ (262.5 Horas) = 5x52.5 = 262.5

        lDisciplinas.Add(New Matriz(204, 0, "Científica", 15, 32, 270, 270, 0)) 'Economia A, existe TICs (189 Horas) = 3.6x52.5 = 189

        '39.84 - (5.7 + 5 + 3.6)/3 = 12.5
        lDisciplinas.Add(New Matriz(659, 0, "Tecnológica", 16, 33, 180, 180, 0)) 'FC (74 Horas) = 2,0x35+1x21
        lDisciplinas.Add(New Matriz(605, 0, "Tecnológica", 17, 33, 180, 180, 0)) 'Contabilidade (72 Horas) = 2x36 = 72
        lDisciplinas.Add(New Matriz(416, 0, "Tecnológica", 18, 33, 180, 0, 0)) 'Relações Humanas (63 Horas) = 3x21

        lDisciplinas.Add(New Matriz(673, 0, "Tecnológica", 19, 33, 0, 90, 180)) 'IAGC (115.5 Horas) = 2,75x42
        lDisciplinas.Add(New Matriz(196, 0, "Tecnológica", 19, 33, 0, 0, 90)) 'Direito (31.5 Horas) = 1.5x21
        lDisciplinas.Add(New Matriz(667, 0, "Tecnológica", 19, 33, 0, 0, 90)) 'Direito Fiscal e Comput (31.5 Horas) = 1.5x21

        lDisciplinas.Add(New Matriz(592, 0, "Tecnológica", 16, 33, 0, 0, 90)) 'DCGE (31.5 Horas) = 1.5x21 ... X Horas
        lDisciplinas.Add(New Matriz(604, 0, "Tecnológica", 16, 33, 0, 0, 180)) 'CLE (63 Horas) = 3x21    ... X Horas

        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        '32.375 - (4.5 + 3 + 3 + 2.75 + 1.5 + 1.5 + 3 + 3)/8 = -0.9375 ... 2.5

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

    Private Sub CriaCurso507()
        ' Same pattern; subject 196 also appears in 506 with a different last-year load.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Administração e Marketing", "", 507)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz 60 (-1.5)
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 13, 31, 270, 270, 270)) 'EMC (298.3 Horas) = 5.7x52.5 = 299.25
        ' Subject 211 takes Ordem 14 with type 31 and 270 in each year, a total of 810.
        lDisciplinas.Add(New Matriz(211, 0, "Científica", 14, 31, 270, 270, 270))

        lDisciplinas.Add(New Matriz(204, 0, "Científica", 15, 32, 270, 270, 0)) 'Economia A (189 Horas) = 3.6x52.5 = 189

        '41.84 - (5.7 + 5 + 3.6)/3 = 14
        lDisciplinas.Add(New Matriz(659, 0, "Tecnológica", 16, 33, 180, 180, 0)) 'FC (74 Horas) = 2,0x35+1x21
        lDisciplinas.Add(New Matriz(416, 0, "Tecnológica", 17, 33, 180, 90, 0)) 'Relações Humanas (94.5 Horas) = 4.5x21
        lDisciplinas.Add(New Matriz(605, 0, "Tecnológica", 18, 33, 180, 0, 0)) 'Contabilidade (36 Horas) = 1x36

        lDisciplinas.Add(New Matriz(279, 0, "Tecnológica", 19, 33, 0, 180, 180)) 'Orçamento e Teg Vendas (136.5 Horas) = 3.25x42
        lDisciplinas.Add(New Matriz(196, 0, "Tecnológica", 19, 33, 0, 0, 135)) 'Direito (47.25 Horas) = 2.25x21
        lDisciplinas.Add(New Matriz(658, 0, "Tecnológica", 19, 33, 0, 0, 135)) 'Marketing (31.5 Horas) = 1.5x21
        ' This line reuses Ordem 16 with a load only in the last year, separate from subject 659
        ' at Ordem 16.
        lDisciplinas.Add(New Matriz(635, 0, "Tecnológica", 16, 33, 0, 0, 180)) 'IMC (63 Horas) = 3x21 ... X Horas

        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        '47 - (4.5 + 3 + 3 + 3 + 3.25 + 2.25 + 1.5 + 3)/8 = 0.375 ... 2.875

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

    Private Sub CriaCurso508()
        ' Same pattern; it uses the new subjects 666, 672, 675, 676 and 680.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Comunicação Multimédia", "", 508)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz 61
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(216, 0, "Científica", 13, 32, 180, 180, 180)) 'Física A (168 Horas) = 4x42
        lDisciplinas.Add(New Matriz(189, 0, "Científica", 14, 32, 270, 270, 0)) 'Matemática A (189 Horas) = 3.6x52.5 = 189

        '35.36 - (5.7 + 5 + 4)/3 = 14

        lDisciplinas.Add(New Matriz(666, 0, "Tecnológica", 16, 33, 180, 180, 0)) 'CV (70 Horas) = 2x35
        lDisciplinas.Add(New Matriz(675, 0, "Tecnológica", 17, 33, 180, 180, 0)) 'ML (120 Horas) = 6x20
        lDisciplinas.Add(New Matriz(602, 0, "Tecnológica", 18, 33, 90, 90, 0)) 'Des de Multimédia (42 Horas) = 1x42.

        lDisciplinas.Add(New Matriz(657, 0, "Tecnológica", 19, 33, 180, 90, 0)) 'TM (110.3 Horas) = 3,14x35 = 109,9
        lDisciplinas.Add(New Matriz(672, 0, "Tecnológica", 19, 33, 0, 0, 90)) 'IC (31.5 Horas) = 1.5x21
        lDisciplinas.Add(New Matriz(680, 0, "Tecnológica", 19, 33, 0, 0, 180)) 'SM (63 Horas) = 3x21

        ' Ordem 16 is shared with 666 and 444 here; the different subject ids keep the rows
        ' distinct for the readback.
        lDisciplinas.Add(New Matriz(676, 0, "Tecnológica", 16, 33, 0, 0, 180)) 'MG (63 Horas) = 3x21 ... 9 Horas 1x9
        lDisciplinas.Add(New Matriz(444, 0, "Tecnológica", 16, 33, 0, 0, 270)) 'TDI (68.25 Horas) = 3,25x21 ... 9 Horas 1x9

        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        '45.5 - (4.5 + 3 + 3 + 3.125 + 3 + 3 + 3.25)/7 = 3.108

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

    Private Sub CriaCurso509()
        ' Same pattern; it uses the new subjects 677 and 681.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Desenhador de Projectos - Arquitectura e Engenharia", "", 509)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz 62
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 13, 31, 270, 270, 270)) 'EMC (298.3 Horas) = 5.7x52.5 = 299.25
        ' Two subjects share Ordem 13 and type 31. The readback tells them apart by subject id.
        lDisciplinas.Add(New Matriz(215, 0, "Científica", 13, 31, 270, 270, 270)) 'FQ (262.5 Horas) = 5x52.5 = 262.5

        lDisciplinas.Add(New Matriz(189, 0, "Científica", 14, 32, 270, 270, 0)) 'Matemática A (189 Horas) = 3.6x52.5 = 189

        '41.84 - (5.7 + 5 + 3.6)/3 = 14
        lDisciplinas.Add(New Matriz(606, 0, "Tecnológica", 16, 33, 180, 180, 270)) 'DPB&E (105 Horas) = 2x35+2.5x21
        lDisciplinas.Add(New Matriz(681, 0, "Tecnológica", 17, 33, 180, 180, 180)) 'TMC (96 Horas) = 2.286x42
        lDisciplinas.Add(New Matriz(426, 0, "Tecnológica", 18, 33, 180, 90, 90)) 'Relações Humanas (31.5 Horas) = 1.5x21

        lDisciplinas.Add(New Matriz(677, 0, "Tecnológica", 19, 33, 0, 0, 90)) 'PC (31.5 Horas) = 1.5x21

        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        '46.5 - (4.5 + 3 + 1.5 + 1.5 + 2.5 + 2.286 + 1.5)/7 = 0.9339

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

    Private Sub CriaCurso510()
        ' Same pattern; it uses the new subject 678.
        Dim idCurso As Integer = CriaCurso("Curso Tecnológico de Tecnologias e Sistemas de Informação", "", 510)

        Dim lDisciplinas As New List(Of Matriz)

        'Matriz 63
        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180)) 'Aplicações Informáticas (262.5 Horas) = 4.5x52.5 = 236
        lDisciplinas.Add(New Matriz(185, 0, "Geral", 2, 29, 180, 180, 0)) 'Filosofia (157.5 Horas) = 3x52.5 = 157.5

        lDisciplinas.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 180, 0)) 'CEJ (33.5 Horas) = 1.5x35 = 30
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 180, 0)) 'EC (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 180, 0)) 'EM (123.67 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 180, 0)) 'ESPA (123.67 Horas) = 2.833x35 = 99.17

        '46 - (4.5 + 3 + 1.5 + 2.833 + 2.833 + 2.833)/6 = 29
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 180, 0)) 'CEJ
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 180, 0)) 'EC
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 180, 0)) 'EM
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 180, 0)) 'ESPA

        lDisciplinas.Add(New Matriz(20, 0, "Geral", 11, 29, 90, 90, 90)) 'LE II (176.8 Horas) = 2.833x35 = 99.17
        lDisciplinas.Add(New Matriz(634, 0, "Geral", 12, 29, 0, 90, 90)) 'LE III (157.5 Horas) = 3x52.5 = 157.5

        'LePo

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 13, 31, 270, 270, 270)) 'EMC (298.3 Horas) = 5.7x52.5 = 299.25
        ' Same shared Ordem 13 as course 509; each row is identified by its subject id.
        lDisciplinas.Add(New Matriz(215, 0, "Científica", 13, 31, 270, 270, 270)) 'FQ (262.5 Horas) = 5x52.5 = 262.5

        lDisciplinas.Add(New Matriz(204, 0, "Científica", 14, 32, 270, 270, 0)) 'Economia A (189 Horas) = 3.6x52.5 = 189

        '41.84 - (5.7 + 5 + 3.6)/3 = 14
        lDisciplinas.Add(New Matriz(608, 0, "Tecnológica", 16, 33, 180, 180, 0)) 'FC&CC (136 Horas) = 2.5x35+2x42
        lDisciplinas.Add(New Matriz(678, 0, "Tecnológica", 17, 33, 180, 180, 0)) 'ITR (146.3 Horas) = 3.25x42+1,5x35 = 190,5
        lDisciplinas.Add(New Matriz(639, 0, "Tecnológica", 18, 33, 180, 90, 0)) 'Rel Humanas (49.5 Horas) = 3x21 = 63

        lDisciplinas.Add(New Matriz(620, 0, "Tecnológica", 19, 33, 0, 0, 180)) 'CAP (63 Horas) = 2x21+1x42
        lDisciplinas.Add(New Matriz(662, 0, "Tecnológica", 19, 33, 0, 0, 180)) 'TRC (63 Horas) = 3x21
        ' Subject 657 appears in several courses with different loads. Each course gets its own
        ' matrix row, because the course key is part of the row.
        lDisciplinas.Add(New Matriz(657, 0, "Tecnológica", 19, 33, 0, 0, 180)) 'TM (63 Horas) = 3x21
        lDisciplinas.Add(New Matriz(658, 0, "Tecnológica", 19, 33, 0, 0, 90)) 'MK (31.5 Horas) = 1.5x21

        lDisciplinas.Add(New Matriz(542, 0, "Tecnológica", 25, 33, 0, 0, 450)) 'Estágio (525 Horas)

        '44.75 - (4.5 + 3 + 3 + 4 + 2.5 + 3 + 3 + 2 + 3 + 3 + 3 + 1.5 + 3)/13 = 0.769

        CriaMatrizes(idCurso, lDisciplinas)

    End Sub

#End Region 'ChildRun

#Region "CriaCurso"

    Private Function CriaCurso(curso As String, DL As String, codInterno As Integer) As Integer

        ' The DL argument is overwritten here, so every course gets the same DecretoLei text
        ' whatever the caller passes; all callers pass "".
        DL = "DEC. LEI 74/2004"

        Dim q As String
        ' The course is inserted only when no C_Curso row has this Codigo_Interno, so running the
        ' step again adds no second course. The existence test quotes the code as text while the
        ' insert writes it as a number, and SQL Server converts the two for the comparison. The
        ' name goes inside a quoted literal, so course names must not contain a single quote.
        q = "IF NOT EXISTS (SELECT * FROM C_Curso WHERE Codigo_Interno = '" & codInterno & "') INSERT INTO C_Curso (Nome, Abreviatura, Fk_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) VALUES ('" & curso & "', '', 1, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', '" & DL & "', 5, 1, 2, 0, " & codInterno & ", '', 0, 2004, 2014)"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, q, SQL.EmptyParam)

        ' The key is read back by Codigo_Interno rather than taken from the insert. This way the
        ' existing course's key is returned when the insert was skipped. Codigo_Interno must
        ' therefore be unique in C_Curso, or the first matching row is used.
        Return SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT " & DALENSINOBASICO.Curso.Columns.Pk_Curso & " FROM " & DALENSINOBASICO.Tables.Curso & " WHERE " & DALENSINOBASICO.Curso.Columns.Codigo_Interno & " = '" & codInterno & "'", SQL.EmptyParam).FirstCell(Of Integer)(0)

    End Function

#End Region

#Region "CriaMatrizes"

    ''' <summary>
    ''' For each entry this writes one C_MatrizCurricular row, one type link, and up to three
    ''' C_DistribuicaoCurricular rows. Entries are processed in list order.
    ''' </summary>
    Private Sub CriaMatrizes(idCurso As Integer, lDisciplinas As List(Of Matriz))

        For Each df In lDisciplinas

            Dim q As String
            ' CargaHorariaTotal is the sum of the three yearly loads, e.g. 180 + 180 + 0 = 360 for
            ' Filosofia and 0 + 0 + 450 = 450 for Estágio. The insert has no existence check, so
            ' the per-course lists must not repeat a line that should be stored once.
            q = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, DisciplinaActiva, MostraDisciplinaNaPauta) VALUES (" & idCurso & ", " & df.ordem & ", " & df.idDisciplina & ", '" & df.componente & "', '', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & df.idGrupo & ", " & (df.carga10 + df.carga11 + df.carga12) & ", 1, 1)"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, q, SQL.EmptyParam)

            ' The new row is found again by course, Ordem, subject, Categoria and group. Within
            ' one course these five values must be unique per entry, or this returns another row's
            ' key. Ordem alone may repeat (several entries use 19, and 503–505 put two subjects at
            ' 15), because the subject id tells them apart.
            q = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND Ordem = " & df.ordem & " AND Fk_Disciplina = " & df.idDisciplina & " AND Categoria = '" & df.componente & "' AND FK_GrupoOpcaoDisciplinar = " & df.idGrupo
            Dim idMatriz As Integer = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, q, SQL.EmptyParam).FirstCell(Of Integer)(0)

            ' The type link must be written after the matrix row exists, since it needs that row's
            ' key.
            CriaLigacaoTipoDisciplina(idMatriz, df.idTipo)

            ' Ordem counts only the years that have a load, so it has no gaps. E.g. LE III (0, 90,
            ' 90) gets FK_Ano 15 with Ordem 1 and FK_Ano 16 with Ordem 2. Estágio (0, 0, 450) gets
            ' a single row, FK_Ano 16 with Ordem 1.
            Dim startOrdem As Integer = 1

            ' A zero load means the subject is not taught that year, and no distribution row is
            ' written for it.
            If df.carga10 <> 0 Then
                ' carga10, carga11 and carga12 map to FK_Ano 14, 15 and 16 in that order.
                CriaDistribuicaoCurricularSecundario(idMatriz, startOrdem, df.carga10, 14)
                startOrdem += 1
            End If

            If df.carga11 <> 0 Then
                CriaDistribuicaoCurricularSecundario(idMatriz, startOrdem, df.carga11, 15)
                startOrdem += 1
            End If

            If df.carga12 <> 0 Then
                ' No increment here, because this is the last year written.
                CriaDistribuicaoCurricularSecundario(idMatriz, startOrdem, df.carga12, 16)
            End If

        Next

    End Sub

#End Region

#Region "Tabela DistribuicaoCurricular"

    ''' <summary>
    ''' Writes the load of one year of one matrix line. Ordem is the position among that line's
    ''' years that have a load.
    ''' </summary>
    Private Sub CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular As Integer, Ordem As Integer, CargaHoraria As Double, Fk_Ano As Integer)

        ' CargaHoraria is turned into text with the current culture. In a culture that uses a
        ' comma as decimal separator, the Replace gives SQL a point, e.g. "4,5" becomes 4.5. The
        ' callers pass whole numbers, so in practice no separator appears.
        Dim q As String = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) VALUES (" & FK_MatrizCurricular & ", 1, " & Fk_Ano & ", " & Ordem & ", 2, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & Replace(CargaHoraria, ",", ".") & ")"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, q, SQL.EmptyParam)

    End Sub

#End Region 'Tabela DistribuicaoCurricular

#Region "Tabela Correspondencia"

    ''' <summary>
    ''' One link per matrix row, from that row to its subject type, as given in Matriz.idTipo.
    ''' </summary>
    Private Sub CriaLigacaoTipoDisciplina(Fk_MatrizCurricular As Integer, Fk_TipoDisciplina As Integer)

        Dim q As String = "INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & Fk_MatrizCurricular & ", " & Fk_TipoDisciplina & ", GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, q, SQL.EmptyParam)

    End Sub

#End Region

#Region "class Matriz"

    ''' <summary>
    ''' One curriculum line of a course: subject, option group (0 when none), component written as
    ''' Categoria, display order, subject type, and the load for each of the three years. The loads
    ''' are whole numbers; 0 means no load that year.
    ''' </summary>
    Private Class Matriz

        Public Sub New(idDisciplina As Integer, idGrupo As Integer, componente As String, ordem As Integer, idTipo As Integer, carga10 As Integer, carga11 As Integer, carga12 As Integer)
            Me.idDisciplina = idDisciplina
            Me.idGrupo = idGrupo
            Me.componente = componente
            Me.ordem = ordem
            Me.idTipo = idTipo
            Me.carga10 = carga10
            Me.carga11 = carga11
            Me.carga12 = carga12
        End Sub

        Public Property componente As String

        Public Property idDisciplina As Integer

        Public Property idGrupo As Integer

        Public Property ordem As Integer

        Public Property idTipo As Integer

        Public Property carga10 As Integer

        Public Property carga11 As Integer

        Public Property carga12 As Integer

    End Class

#End Region

    ''' <summary>
    ''' The version string matches the digits in the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.200"
    End Function

#End Region

#End Region

End Class

End Namespace
