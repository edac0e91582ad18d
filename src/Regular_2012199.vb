' Registers a set of upper-secondary courses, their subjects and their curricula in the database
' as one update step. ChildRun first creates subject records with fixed ids, then calls one
' builder per course. Each builder gets or creates its course row through CriaCurso, fills a list
' of Matriz rows and hands it to CriaMatrizes. CriaMatrizes writes a curriculum row per subject, a
' subject-type link, and one per-year hour row for each non-zero yearly load. Because the course
' lists refer to subject ids 592 to 663 created in ChildRun, the subject calls have to stay ahead
' of the builders; the six subject-type rows are inserted last, in one batch.
Namespace LorroTix
    ''' <summary>
    ''' Meets the IUpdateBD contract by exposing the target database, a fixed creation stamp and a
    ''' Run entry point. The actual inserts live in the ChildRun override of the RegularHelper base
    ''' and in the private helpers below.
    ''' </summary>
    Friend Class Regular_2012199
        Inherits RegularHelper
        Implements IUpdateBD
        ''' <summary>
        ''' Constant answer: this update always targets the Ensino database item.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ensino
            End Get
        End Property

        ''' <summary>
        ''' Built from fixed components on each call, so every read yields the same instant no
        ''' matter when the update runs.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 1, 7, 17, 35, 0)
            End Get
        End Property

        ''' <summary>
        ''' Entry point required by IUpdateBD. It passes the school key unchanged to the inherited
        ''' MotherRun and does nothing else itself.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Works in three phases whose order matters. First come the subjects, which the course
        ''' lists below refer to by id. Then come the thirteen course builders, codes 488 to 500.
        ''' Last comes the batch of subject-type rows.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Every call passes a subject id, a full name, a shorter name, a code-like
            ' abbreviation, the value 1 and True to the inherited CriaDisciplina. The ids run
            ' without gaps from 592 to 663, and the Matriz rows below use them as idDisciplina.
            CriaDisciplina(592, "Análise Económica e Financeira", "An. Eco. Fin.", "AEF", 1, True)
            CriaDisciplina(593, "Análises Químicas Ambientais", "An. Qui. Amb.", "AQA", 1, True)
            CriaDisciplina(594, "Aplicações de Biologia e Geologia", "", "ABG", 1, True)
            CriaDisciplina(595, "Assessoria de Comunicação e Imagem", "Asses. Com. Imag.", "ACI", 1, True)
            CriaDisciplina(596, "Automação Industrial", "Autom. Indust.", "AI", 1, True)
            CriaDisciplina(597, "Bases da Atividade Física e Desportiva", "Bas. Ativ. Fís. Desp.", "BAFD", 1, True)
            CriaDisciplina(598, "Biologia Aplicada", "Bio. Aplic.", "BA", 1, True)
            CriaDisciplina(599, "Biologia e Saúde Humana", "Bio. Saúde Hum.", "BSH", 1, True)
            CriaDisciplina(600, "Biologia Molecular e Celular", "Bio. Molec. Cel.", "BMC", 1, True)
            CriaDisciplina(601, "Biotecnologias", "Biotec.", "Bt", 1, True)
            CriaDisciplina(602, "Ciências da Comunicação", "Ciências Com.", "CC", 1, True)
            CriaDisciplina(603, "Computação Gráfica e Animação 3D", "Comp. Gráf. Anim. 3D", "CGA3D", 1, True)
            CriaDisciplina(604, "Contabilidade Analítica", "Contab. Anal.", "CA", 1, True)
            CriaDisciplina(605, "Contabilidade Geral", "Contab. Geral", "CG", 1, True)
            CriaDisciplina(606, "Desenho Assistido por Computador", "Des. Assist. Comp.", "DAC", 1, True)
            CriaDisciplina(607, "Desenho Industrial", "Des. Ind.", "DI", 1, True)
            CriaDisciplina(608, "Desenvolvimento de Aplicações Informáticas", "Desenv. Aplic. Inf.", "DAI", 1, True)
            CriaDisciplina(609, "Desporto e Domínios Interdisciplinares", "Desp. Dom. Interdisc.", "DDI", 1, True)
            CriaDisciplina(610, "Direito e Fiscalidade", "Dir. Fisc.", "DF", 1, True)
            CriaDisciplina(611, "Eletrónica Analógica", "Elet. Anal.", "EA", 1, True)
            CriaDisciplina(612, "Eletrónica Digital", "Elet. Dig.", "ED", 1, True)
            CriaDisciplina(613, "Eletrónica e Instrumentação", "Elet. Instr.", "EI", 1, True)
            CriaDisciplina(614, "Eletrónica Industrial", "Elet. Ind.", "EI", 1, True)
            CriaDisciplina(615, "Estrutura e Química dos Alimentos", "Estr. Qui. Alim.", "EQA", 1, True)
            CriaDisciplina(616, "Fabrico Assistido por Computador", "Fab. Assist. Comp.", "FAC", 1, True)
            CriaDisciplina(617, "Ferramentas de Produtividade", "Ferram. Prod.", "FP", 1, True)
            CriaDisciplina(618, "Fundamentos e Arquitetura de Computadores", "Fund. Arquit. Comp.", "FAC", 1, True)
            CriaDisciplina(619, "Geoquímica", "GeoQui", "GQ", 1, True)
            CriaDisciplina(620, "Gestão de Sistemas de Informação", "Gest. Sist. Inf.", "GSI", 1, True)
            ' Only this subject has a guard: id 621 is created only when no subject with the same
            ' name exists yet. CriaCurso489 later picks 546 or 621 depending on which id exists,
            ' so the two places must be changed together.
            If Not ExisteDisciplinaNomeIgual("Implementação e Exploração de Bases de Dados") Then CriaDisciplina(621, "Implementação e Exploração de Bases de Dados", "Impl. Expl. Bases Dados", "IEBD", 1, True)
            CriaDisciplina(622, "Informática Aplicada à Gestão e Contabilidade", "Inf. Aplic. Gest. Contab.", "IAGC", 1, True)
            CriaDisciplina(623, "Informatização e Técnicas Administrativas", "Inf. Téc. Adm.", "ITA", 1, True)
            CriaDisciplina(624, "Laboratório de Redes e Serviços de Apoio às Organizações", "Lab. Red. Serv. Ap. Org.", "LRSAO", 1, True)
            CriaDisciplina(625, "Laboratórios de Automação e Aquisição de Dados", "Lab. Aut. Aq. Dados", "LAAD", 1, True)
            CriaDisciplina(626, "Laboratórios de Comunicação", "Lab. Com.", "LC", 1, True)
            CriaDisciplina(627, "Laboratórios de Eletrotecnia e Eletrónica", "Lab. Elet. Elet.", "LEE", 1, True)
            CriaDisciplina(628, "Laboratórios de Marketing, Comunicação e Consumo", "Lab. Mark. Com. Cons.", "LMCC", 1, True)
            CriaDisciplina(629, "Laboratórios de Redes de Telecomunicações", "Lab. Red. Telec.", "LRT", 1, True)
            CriaDisciplina(630, "Laboratórios Multimédia e Tecnologias Móveis", "Lab. Mult. Tec. Móv.", "LMTM", 1, True)
            CriaDisciplina(631, "Métodos e Técnicas Instrumentais de Análise", "Mét. Téc. Instr. An.", "MTIA", 1, True)
            CriaDisciplina(632, "Microbiologia", "MicBio", "MB", 1, True)
            CriaDisciplina(633, "Microbiologia Alimentar", "MicBio Alim.", "MBA", 1, True)
            CriaDisciplina(634, "Moral, Ética e Deontologia", "Mor. Ét. Deont.", "MED", 1, True)
            CriaDisciplina(635, "Multimédia", "Multimédia", "MM", 1, True)
            CriaDisciplina(636, "Nutrição Humana", "Nut. Hum.", "NH", 1, True)
            CriaDisciplina(637, "Oficina de Sistemas Informáticos", "Of. Sist. Inf.", "OSI", 1, True)
            CriaDisciplina(638, "Organização e Direção", "Org. Dir.", "OD", 1, True)
            CriaDisciplina(639, "Organização e Gestão de Empresas", "Org. Gest. Emp.", "OGE", 1, True)
            CriaDisciplina(640, "Organização e Gestão Industrial", "Org. Gest. Ind.", "OGI", 1, True)
            CriaDisciplina(641, "Pedagogia e Animação Desportiva", "Ped. Anim. Desp.", "PAD", 1, True)
            CriaDisciplina(642, "Princípios e Prática de Desportos I", "Princ. Prát. Desp. I", "PPD.I", 1, True)
            CriaDisciplina(643, "Princípios e Prática de Desportos II", "Princ. Prát. Desp. II", "PPD.II", 1, True)
            CriaDisciplina(644, "Processos de Desenvolvimento", "Proc. Des.", "PD", 1, True)
            CriaDisciplina(645, "Processos Industriais de Produção e Metrologia", "Proc. Ind. Prod. Metr.", "PIPM", 1, True)
            CriaDisciplina(646, "Processos Químicos Analíticos", "Proc. Qui. Anal.", "PQA", 1, True)
            CriaDisciplina(647, "Programação", "Programação", "Prog.", 1, True)
            CriaDisciplina(648, "Projeto Tecnológico", "Proj. Tec.", "PT", 1, True)
            CriaDisciplina(649, "Química Aplicada", "Qui. Aplic.", "QA", 1, True)
            CriaDisciplina(650, "Robótica", "Robótica", "Rob.", 1, True)
            CriaDisciplina(651, "Segurança e Qualidade Alimentar", "Seg. Qual. Alim.", "SQA", 1, True)
            CriaDisciplina(652, "Sistemas de Informação em Saúde", "Sist. Inf. Saúde", "SIS", 1, True)
            CriaDisciplina(653, "Sistemas de Telecomunicações", "Sist. Telec.", "ST", 1, True)
            CriaDisciplina(654, "Sistemas Digitais e Microcontroladores", "Sist. Dig. Microc.", "SDM", 1, True)
            CriaDisciplina(655, "Sistemas e Tecnologias de Eletromedicina", "Sist. Tec. EletMed", "STE", 1, True)
            CriaDisciplina(656, "Sistemas Eletrónicos e de Energia", "Sist. Ele. Energ.", "SEE", 1, True)
            CriaDisciplina(657, "Sistemas Informáticos", "Sist. Inf.", "SI", 1, True)
            CriaDisciplina(658, "Sociologia das Organizações", "Soc. Org.", "SO", 1, True)
            CriaDisciplina(659, "Técnicas de Gestão Empresarial", "Téc. Gest. Emp.", "TGE", 1, True)
            CriaDisciplina(660, "Tecnologia Eletromecânica", "Tec. EleMec.", "TE", 1, True)
            CriaDisciplina(661, "Tecnologias Aplicadas à Saúde", "Tec. Aplic. Saúde", "TAC", 1, True)
            CriaDisciplina(662, "Tecnologias e Programação Web", "Tec. Prog. Web", "TPW", 1, True)
            CriaDisciplina(663, "Tecnologias/Materiais de Construção", "Tec./Mat. Const.", "TM/MC", 1, True)

            ' Each builder inserts its course only if its internal code is absent, then adds its
            ' curriculum rows. The builders share no state with one another beyond the subjects
            ' created above.
            CriaCurso488()
            CriaCurso489()
            CriaCurso490()
            CriaCurso491()
            CriaCurso492()
            CriaCurso493()
            CriaCurso494()
            CriaCurso495()
            CriaCurso496()
            CriaCurso497()
            CriaCurso498()
            CriaCurso499()
            CriaCurso500()

            ' The six INSERT statements are concatenated with no separator; SQL Server accepts
            ' consecutive statements in one batch, so all six go in a single call. No existence
            ' check is made, so each run of ChildRun adds six rows to C_TipoDisciplinaSecundario.
            Dim sql As String = "INSERT INTO C_TipoDisciplinaSecundario ([Designacao],[CreatedOn],[CreatedBy],[ModifiedOn],[ModifiedBy]) VALUES ('CT_Geral', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
            sql += "INSERT INTO C_TipoDisciplinaSecundario ([Designacao],[CreatedOn],[CreatedBy],[ModifiedOn],[ModifiedBy]) VALUES ('CT_LE', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
            sql += "INSERT INTO C_TipoDisciplinaSecundario ([Designacao],[CreatedOn],[CreatedBy],[ModifiedOn],[ModifiedBy]) VALUES ('CT_Cientifico_Opcao', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
            sql += "INSERT INTO C_TipoDisciplinaSecundario ([Designacao],[CreatedOn],[CreatedBy],[ModifiedOn],[ModifiedBy]) VALUES ('CT_Cientifico', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
            sql += "INSERT INTO C_TipoDisciplinaSecundario ([Designacao],[CreatedOn],[CreatedBy],[ModifiedOn],[ModifiedBy]) VALUES ('CT_Tecnologico', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
            sql += "INSERT INTO C_TipoDisciplinaSecundario ([Designacao],[CreatedOn],[CreatedBy],[ModifiedOn],[ModifiedBy]) VALUES ('CT_Tecnologico_Opcao', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
            ' Runs with an empty parameter set because every value in the batch is a literal in
            ' the text.
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, InovarMais.Core.SQL.EmptyParam)

        End Sub

        ''' <summary>
        ''' Fixed version text; it matches the numeric suffix of the class name.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.199"
        End Function

#Region "Cursos"

        ''' <summary>
        ''' Course with internal code 488. It has the fifteen general rows shared by every builder,
        ''' two scientific rows (202 and 203) and ten technological rows. Worked total: subject 642
        ''' carries 240 + 240 + 0 = 480 hours and gets year rows only for keys 14 and 15.
        ''' </summary>
        Private Sub CriaCurso488()
            ' codCurso is the course's primary key, read back after the conditional insert,
            ' whether the row is new or already existed; it becomes FK_Curso for every row below.
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Animação e Gestão Desportiva", "", 488)

            ' The first fifteen rows are identical in every builder here. Subjects 13 to 16 each
            ' appear three times, once each under group 25, 26 and 43, all with type 30; the other
            ' general rows use group 0 and type 29.
            Dim lista As New List(Of Matriz)
            ' The constructor takes subject, group, component, order, type, then the three yearly
            ' loads. Here 180 + 180 + 180 gives a total of 540 and three year rows with orders 1,
            ' 2 and 3.
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            ' Scientific component with type 32 and load in all three years: 240 + 240 + 300 = 780
            ' total.
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(203, 0, "Científica", 17, 32, 270, 240, 0))
            ' Subject 634 appears in every course with loads 0, 60 and 120, so it gets year rows
            ' only for keys 15 and 16, with orders 1 and 2.
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(597, 0, "Tecnológica", 19, 33, 180, 0, 0))
            lista.Add(New Matriz(623, 0, "Tecnológica", 20, 33, 180, 0, 0))
            lista.Add(New Matriz(642, 0, "Tecnológica", 21, 33, 240, 240, 0))
            lista.Add(New Matriz(638, 0, "Tecnológica", 22, 33, 0, 120, 240))
            lista.Add(New Matriz(641, 0, "Tecnológica", 23, 33, 0, 180, 120))
            lista.Add(New Matriz(609, 0, "Tecnológica", 24, 33, 0, 0, 120))
            lista.Add(New Matriz(643, 0, "Tecnológica", 25, 33, 0, 0, 240))
            lista.Add(New Matriz(648, 0, "Tecnológica", 26, 33, 0, 60, 0))
            ' Subject 502 closes every course with loads 0, 120 and 360, a total of 480. Subject
            ' 648, just above it in each list, has only a middle-year load of 60, giving one year
            ' row, key 15, order 1.
            lista.Add(New Matriz(502, 0, "Tecnológica", 27, 33, 0, 120, 360))

            ' Rows are written in list order, but the stored Ordem comes from each row's own order
            ' value, not from its list position.
            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 489. It uses the shared general block, scientific subjects 202
        ''' and 186, and nine technological rows, one of which picks its subject at run time. Worked
        ''' total: 544 carries 300 + 180 + 0 = 480 hours over keys 14 and 15.
        ''' </summary>
        Private Sub CriaCurso489()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Informática e Tecnologias Multimédia", "", 489)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(186, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(416, 0, "Tecnológica", 19, 33, 120, 0, 0))
            lista.Add(New Matriz(618, 0, "Tecnológica", 20, 33, 180, 180, 0))
            lista.Add(New Matriz(544, 0, "Tecnológica", 21, 33, 300, 180, 0))
            ' Uses subject 546 when a subject with that id already exists, otherwise 621, the one
            ' ChildRun adds unless a same-named subject exists. The loads 0, 180 and 120 give year
            ' rows for keys 15 and 16.
            lista.Add(New Matriz(If(ExisteDisciplinaIDIgual(546), 546, 621), 0, "Tecnológica", 22, 33, 0, 180, 120))
            lista.Add(New Matriz(547, 0, "Tecnológica", 23, 33, 0, 0, 300))
            lista.Add(New Matriz(548, 0, "Tecnológica", 24, 33, 0, 0, 300))
            lista.Add(New Matriz(648, 0, "Tecnológica", 25, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 26, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 490. It uses the shared general block, scientific subjects 202
        ''' and 186, and ten technological rows. Worked total: 611 carries 240 + 180 + 0 = 420 hours
        ''' over keys 14 and 15, and 629 has only a last-year load of 120.
        ''' </summary>
        Private Sub CriaCurso490()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Eletrónica e Telecomunicações", "", 490)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(186, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(657, 0, "Tecnológica", 19, 33, 180, 0, 0))
            lista.Add(New Matriz(611, 0, "Tecnológica", 20, 33, 240, 180, 0))
            lista.Add(New Matriz(627, 0, "Tecnológica", 21, 33, 180, 180, 0))
            lista.Add(New Matriz(654, 0, "Tecnológica", 22, 33, 0, 180, 240))
            lista.Add(New Matriz(629, 0, "Tecnológica", 23, 33, 0, 0, 120))
            lista.Add(New Matriz(647, 0, "Tecnológica", 24, 33, 0, 0, 120))
            lista.Add(New Matriz(653, 0, "Tecnológica", 25, 33, 0, 0, 240))
            lista.Add(New Matriz(648, 0, "Tecnológica", 26, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 27, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 491. Its first four technological rows (634, 657, 611, 627)
        ''' match those of 490 and the rest differ. Worked total: 596 carries 0 + 180 + 240 = 420
        ''' hours, written with orders 1 and 2 for keys 15 and 16.
        ''' </summary>
        Private Sub CriaCurso491()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Eletrónica Industrial e Automação", "", 491)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(186, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(657, 0, "Tecnológica", 19, 33, 180, 0, 0))
            lista.Add(New Matriz(611, 0, "Tecnológica", 20, 33, 240, 180, 0))
            lista.Add(New Matriz(627, 0, "Tecnológica", 21, 33, 180, 180, 0))
            lista.Add(New Matriz(596, 0, "Tecnológica", 22, 33, 0, 180, 240))
            lista.Add(New Matriz(612, 0, "Tecnológica", 23, 33, 0, 0, 180))
            lista.Add(New Matriz(614, 0, "Tecnológica", 24, 33, 0, 0, 180))
            lista.Add(New Matriz(650, 0, "Tecnológica", 25, 33, 0, 0, 120))
            lista.Add(New Matriz(648, 0, "Tecnológica", 26, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 27, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 492. It uses scientific subjects 202 and 189 and seven
        ''' technological rows. Worked total: 606 carries 180 + 120 + 360 = 660 hours with year rows
        ''' in all three years; 663 carries 0 + 180 + 360 = 540.
        ''' </summary>
        Private Sub CriaCurso492()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Desenhador de Projetos - Arquitetura e Engenharia", "", 492)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(189, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(426, 0, "Tecnológica", 19, 33, 180, 0, 0))
            lista.Add(New Matriz(497, 0, "Tecnológica", 20, 33, 240, 240, 0))
            lista.Add(New Matriz(606, 0, "Tecnológica", 21, 33, 180, 120, 360))
            lista.Add(New Matriz(663, 0, "Tecnológica", 22, 33, 0, 180, 360))
            lista.Add(New Matriz(648, 0, "Tecnológica", 26, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 27, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 493. It has three scientific rows: 214 and 208 with type 31,
        ''' then 216 with type 32. Those push the technological order values up by one. Worked
        ''' total: 630 carries 180 in each year, 540 in all.
        ''' </summary>
        Private Sub CriaCurso493()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Comunicação Multimédia", "", 493)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(214, 0, "Científica", 16, 31, 240, 240, 300))
            lista.Add(New Matriz(208, 0, "Científica", 17, 31, 240, 240, 300))
            lista.Add(New Matriz(216, 0, "Científica", 18, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 19, 33, 0, 60, 120))
            lista.Add(New Matriz(602, 0, "Tecnológica", 20, 33, 120, 120, 0))
            lista.Add(New Matriz(626, 0, "Tecnológica", 21, 33, 120, 120, 0))
            lista.Add(New Matriz(657, 0, "Tecnológica", 22, 33, 180, 120, 0))
            lista.Add(New Matriz(630, 0, "Tecnológica", 23, 33, 180, 180, 180))
            lista.Add(New Matriz(595, 0, "Tecnológica", 24, 33, 0, 0, 180))
            lista.Add(New Matriz(603, 0, "Tecnológica", 25, 33, 0, 0, 180))
            lista.Add(New Matriz(444, 0, "Tecnológica", 26, 33, 0, 0, 180))
            lista.Add(New Matriz(648, 0, "Tecnológica", 27, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 28, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 494. It uses scientific subjects 202 and 204 and ten
        ''' technological rows. Worked total: 659 carries 180 + 180 + 120 = 480 hours; 592, 604 and
        ''' 610 have only last-year loads and get one year row each, for key 16.
        ''' </summary>
        Private Sub CriaCurso494()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Contabilidade e Gestão Empresarial", "", 494)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(204, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(416, 0, "Tecnológica", 19, 33, 180, 0, 0))
            lista.Add(New Matriz(605, 0, "Tecnológica", 20, 33, 240, 240, 0))
            lista.Add(New Matriz(659, 0, "Tecnológica", 21, 33, 180, 180, 120))
            lista.Add(New Matriz(622, 0, "Tecnológica", 22, 33, 0, 120, 180))
            lista.Add(New Matriz(592, 0, "Tecnológica", 23, 33, 0, 0, 120))
            lista.Add(New Matriz(604, 0, "Tecnológica", 24, 33, 0, 0, 180))
            lista.Add(New Matriz(610, 0, "Tecnológica", 25, 33, 0, 0, 120))
            lista.Add(New Matriz(648, 0, "Tecnológica", 26, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 27, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 495. It has twelve technological rows, the most of any builder
        ''' here; 598 and 649 use type 34 instead of 33. Worked total: 646 carries 180 + 240 + 0 =
        ''' 420 hours over keys 14 and 15.
        ''' </summary>
        Private Sub CriaCurso495()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Análises Químico-Biológicas", "", 495)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(204, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(254, 0, "Tecnológica", 19, 33, 120, 0, 0))
            lista.Add(New Matriz(600, 0, "Tecnológica", 20, 33, 180, 120, 0))
            lista.Add(New Matriz(644, 0, "Tecnológica", 21, 33, 120, 180, 0))
            lista.Add(New Matriz(646, 0, "Tecnológica", 22, 33, 180, 240, 0))
            lista.Add(New Matriz(593, 0, "Tecnológica", 23, 33, 0, 0, 120))
            lista.Add(New Matriz(598, 0, "Tecnológica", 24, 34, 0, 0, 240))
            lista.Add(New Matriz(649, 0, "Tecnológica", 25, 34, 0, 0, 240))
            lista.Add(New Matriz(619, 0, "Tecnológica", 26, 33, 0, 0, 240))
            lista.Add(New Matriz(632, 0, "Tecnológica", 27, 33, 0, 0, 120))
            lista.Add(New Matriz(648, 0, "Tecnológica", 28, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 29, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 496. It has three scientific rows: 202 and 208 with type 31,
        ''' 204 with type 32. Worked total: 279 carries 120 + 120 + 180 = 420 hours in three year
        ''' rows; 605 has only a first-year load of 180.
        ''' </summary>
        Private Sub CriaCurso496()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Administração e Marketing", "", 496)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 31, 240, 240, 300))
            lista.Add(New Matriz(208, 0, "Científica", 17, 31, 240, 240, 300))
            lista.Add(New Matriz(204, 0, "Científica", 18, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 19, 33, 0, 60, 120))
            lista.Add(New Matriz(605, 0, "Tecnológica", 20, 33, 180, 0, 0))
            lista.Add(New Matriz(416, 0, "Tecnológica", 21, 33, 120, 120, 0))
            lista.Add(New Matriz(659, 0, "Tecnológica", 22, 33, 180, 180, 0))
            lista.Add(New Matriz(279, 0, "Tecnológica", 23, 33, 120, 120, 180))
            lista.Add(New Matriz(628, 0, "Tecnológica", 24, 33, 0, 120, 120))
            lista.Add(New Matriz(196, 0, "Tecnológica", 25, 33, 0, 0, 120))
            lista.Add(New Matriz(635, 0, "Tecnológica", 26, 33, 0, 0, 180))
            lista.Add(New Matriz(658, 0, "Tecnológica", 27, 33, 0, 0, 120))
            lista.Add(New Matriz(648, 0, "Tecnológica", 28, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 29, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 497. It uses scientific subjects 202 and 186 and nine
        ''' technological rows. Worked total: 616 carries 0 + 180 + 240 = 420 hours, written with
        ''' orders 1 and 2 for keys 15 and 16; 640 has only 300 in the last year.
        ''' </summary>
        Private Sub CriaCurso497()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Produção e Controlo Industrial", "", 497)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(186, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(656, 0, "Tecnológica", 19, 33, 180, 0, 0))
            lista.Add(New Matriz(660, 0, "Tecnológica", 20, 33, 240, 0, 0))
            lista.Add(New Matriz(607, 0, "Tecnológica", 21, 33, 180, 180, 0))
            lista.Add(New Matriz(645, 0, "Tecnológica", 22, 33, 0, 180, 180))
            lista.Add(New Matriz(616, 0, "Tecnológica", 23, 33, 0, 180, 240))
            lista.Add(New Matriz(640, 0, "Tecnológica", 24, 33, 0, 0, 300))
            lista.Add(New Matriz(648, 0, "Tecnológica", 25, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 26, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 498. It uses scientific subjects 202 and 186 and ten
        ''' technological rows. Worked total: 599 and 655 each carry 0 + 180 + 180 = 360 hours over
        ''' keys 15 and 16; 613 has only a first-year load of 240.
        ''' </summary>
        Private Sub CriaCurso498()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Tecnologias da Saúde", "", 498)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(186, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(613, 0, "Tecnológica", 19, 33, 240, 0, 0))
            lista.Add(New Matriz(657, 0, "Tecnológica", 20, 33, 180, 0, 0))
            lista.Add(New Matriz(625, 0, "Tecnológica", 21, 33, 180, 180, 0))
            lista.Add(New Matriz(599, 0, "Tecnológica", 22, 33, 0, 180, 180))
            lista.Add(New Matriz(655, 0, "Tecnológica", 23, 33, 0, 180, 180))
            lista.Add(New Matriz(652, 0, "Tecnológica", 24, 33, 0, 0, 180))
            lista.Add(New Matriz(661, 0, "Tecnológica", 25, 33, 0, 0, 180))
            lista.Add(New Matriz(648, 0, "Tecnológica", 26, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 27, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 499. It uses scientific subjects 202 and 186 and ten
        ''' technological rows. Worked total: 601 carries 0 + 0 + 240, so it gets a single year row
        ''' with order 1 for key 16; 594 carries 240 + 180 = 420.
        ''' </summary>
        Private Sub CriaCurso499()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Tecnologias e Segurança Alimentar", "", 499)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(186, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(636, 0, "Tecnológica", 19, 33, 180, 0, 0))
            lista.Add(New Matriz(594, 0, "Tecnológica", 20, 33, 240, 180, 0))
            lista.Add(New Matriz(631, 0, "Tecnológica", 21, 33, 180, 180, 0))
            lista.Add(New Matriz(651, 0, "Tecnológica", 22, 33, 0, 180, 120))
            lista.Add(New Matriz(615, 0, "Tecnológica", 23, 33, 0, 0, 180))
            lista.Add(New Matriz(601, 0, "Tecnológica", 24, 33, 0, 0, 240))
            lista.Add(New Matriz(633, 0, "Tecnológica", 25, 33, 0, 0, 180))
            lista.Add(New Matriz(648, 0, "Tecnológica", 26, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 27, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

        ''' <summary>
        ''' Course with internal code 500. It uses scientific subjects 202 and 186 and eleven
        ''' technological rows. Worked total: 608 carries 180 + 180 + 0 = 360 hours over keys 14 and
        ''' 15; 620 has only 240 in the last year.
        ''' </summary>
        Private Sub CriaCurso500()
            Dim codCurso = CriaCurso("Curso Científico-Tecnológico de Tecnologias e Sistemas de Informação", "", 500)

            Dim lista As New List(Of Matriz)
            lista.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 180))
            lista.Add(New Matriz(185, 0, "Geral", 2, 29, 120, 180, 0))
            lista.Add(New Matriz(13, 25, "Geral", 3, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 25, "Geral", 4, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 25, "Geral", 5, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 25, "Geral", 6, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 26, "Geral", 7, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 26, "Geral", 8, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 26, "Geral", 9, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 26, "Geral", 10, 30, 180, 120, 0))
            lista.Add(New Matriz(13, 43, "Geral", 11, 30, 180, 120, 0))
            lista.Add(New Matriz(14, 43, "Geral", 12, 30, 180, 120, 0))
            lista.Add(New Matriz(15, 43, "Geral", 13, 30, 180, 120, 0))
            lista.Add(New Matriz(16, 43, "Geral", 14, 30, 180, 120, 0))
            lista.Add(New Matriz(20, 0, "Geral", 15, 29, 120, 120, 0))
            lista.Add(New Matriz(202, 0, "Científica", 16, 32, 240, 240, 300))
            lista.Add(New Matriz(186, 0, "Científica", 17, 32, 270, 240, 0))
            lista.Add(New Matriz(634, 0, "Tecnológica", 18, 33, 0, 60, 120))
            lista.Add(New Matriz(617, 0, "Tecnológica", 19, 33, 120, 0, 0))
            lista.Add(New Matriz(608, 0, "Tecnológica", 20, 33, 180, 180, 0))
            lista.Add(New Matriz(624, 0, "Tecnológica", 21, 33, 120, 120, 0))
            lista.Add(New Matriz(639, 0, "Tecnológica", 22, 33, 180, 120, 0))
            lista.Add(New Matriz(662, 0, "Tecnológica", 23, 33, 0, 120, 180))
            lista.Add(New Matriz(620, 0, "Tecnológica", 24, 33, 0, 0, 240))
            lista.Add(New Matriz(637, 0, "Tecnológica", 25, 33, 0, 0, 180))
            lista.Add(New Matriz(658, 0, "Tecnológica", 26, 33, 0, 0, 120))
            lista.Add(New Matriz(648, 0, "Tecnológica", 27, 33, 0, 60, 0))
            lista.Add(New Matriz(502, 0, "Tecnológica", 28, 33, 0, 120, 360))

            CriaMatrizes(codCurso, lista)
        End Sub

#End Region

#Region "Adds"

        ''' <summary>
        ''' Inserts the course only when no C_Curso row has this Codigo_Interno, then reads the
        ''' course's primary key back by the same code. A second run therefore reuses the existing
        ''' row and returns its key rather than adding another course.
        ''' </summary>
        Private Function CriaCurso(curso As String, DL As String, codInterno As Integer) As Integer
            ' The decree text stored with the course is set here; the callers in this file all
            ' pass an empty string.
            DL = "DEC. LEI 139/2012"

            ' The IF NOT EXISTS check and the INSERT form one statement, so both are sent in the
            ' same call.
            Dim sql = "IF NOT EXISTS (SELECT * FROM C_Curso WHERE Codigo_Interno = '" & codInterno & "') INSERT INTO C_Curso (Nome, Abreviatura, Fk_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) VALUES ("
            ' Apart from @curso and the concatenated decree and code, all values are fixed
            ' literals, including school key 1 and empty abbreviation and SaidaProfissional.
            sql += "@curso, '', 1, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', '" & DL & "', 5, 1, 2, 0, " & codInterno & ", '', 0, 2013, 0)"
            ' The course name is the only bound parameter; the other values are already part of
            ' the SQL text.
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, InovarMais.Core.SQL.Parameter(Of String)("curso", curso))

            ' Looks up Pk_Curso by the internal code, using the generated column and table names,
            ' and passes 0 to FirstCell as the fallback value.
            Return InovarMais.Core.Extensions.Data.DataTables.FirstCell(Of Integer)(InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT " & DALENSINOBASICO.Curso.Columns.Pk_Curso & " FROM " & DALENSINOBASICO.Tables.Curso & " WHERE " & DALENSINOBASICO.Curso.Columns.Codigo_Interno & " = '" & codInterno & "'", InovarMais.Core.SQL.EmptyParam), 0)
        End Function

        ''' <summary>
        ''' For each Matriz, inserts a C_MatrizCurricular row, reads its key back, links it to its
        ''' subject type and writes one C_DistribuicaoCurricular row per non-zero yearly load.
        ''' Unlike the course insert, these inserts carry no existence check, so each call adds a
        ''' fresh set of rows for the course.
        ''' </summary>
        Private Sub CriaMatrizes(idCurso As Integer, lDisciplinas As List(Of Matriz))
            For Each disciplina In lDisciplinas
                ' SubCategoria is written empty, and the last two flag columns both get the
                ' literal 1.
                Dim sql = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, DisciplinaActiva, MostraDisciplinaNaPauta) VALUES ("
                ' Inside the concatenation, + binds tighter than &, so the three loads are summed
                ' as numbers before being appended. For example, 180, 120 and 0 give
                ' CargaHorariaTotal 300, not the digits run together.
                sql += "" & idCurso & ", " & disciplina.ordem & ", " & disciplina.idDisciplina & ", @componente, '', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & disciplina.idGrupo & ", " & disciplina.carga10 + disciplina.carga11 + disciplina.carga12 & ", 1, 1)"
                ' The component text (Geral, Científica or Tecnológica in these lists) is bound as
                ' @componente and stored in Categoria.
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, InovarMais.Core.SQL.Parameter(Of String)("componente", disciplina.componente))

                ' The insert does not return the new key, so the row is read back by matching
                ' course, order, subject, component and group together.
                sql = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND Ordem = " & disciplina.ordem & " AND Fk_Disciplina = " & disciplina.idDisciplina & " AND Categoria = @componente AND FK_GrupoOpcaoDisciplinar = " & disciplina.idGrupo
                ' 0 is passed as FirstCell's fallback; the key found here feeds both the type link
                ' and the year rows.
                Dim idMatriz As Integer = InovarMais.Core.Extensions.Data.DataTables.FirstCell(Of Integer)(InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, InovarMais.Core.SQL.Parameter(Of String)("componente", disciplina.componente)), 0)

                ' Each matrix entry gets exactly one type link, written before its year rows.
                CriaLigacaoTipoDisciplina(idMatriz, disciplina.idTipo)
                ' Ordem counts only the years that get a row, so it stays gap-free. Loads 0, 60
                ' and 120 produce order 1 for key 15 and order 2 for key 16.
                Dim Ordem As Integer = 1
                ' carga10 maps to year key 14, carga11 to 15 and carga12 to 16; a zero load writes
                ' no row for that year.
                If disciplina.carga10 <> 0 Then
                    CriaDistribuicaoCurricularSecundario(idMatriz, Ordem, disciplina.carga10, 14)
                    Ordem += 1
                End If
                ' Reached with Ordem 1 when the first year had no load, or 2 when it did.
                If disciplina.carga11 <> 0 Then
                    CriaDistribuicaoCurricularSecundario(idMatriz, Ordem, disciplina.carga11, 15)
                    Ordem += 1
                End If
                ' No increment follows the last year because Ordem is not read again.
                If disciplina.carga12 <> 0 Then
                    CriaDistribuicaoCurricularSecundario(idMatriz, Ordem, disciplina.carga12, 16)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Writes one hour row for a matrix entry and a year, always with school key 1 and
        ''' evaluation type 2.
        ''' </summary>
        Private Sub CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular As Integer, Ordem As Integer, CargaHoraria As Double, Fk_Ano As Integer)
            Dim sql = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) VALUES ("
            ' CStr uses the current culture, so a fractional load could come out with a decimal
            ' comma; replacing it with a dot keeps the SQL numeric literal valid, for example 1,5
            ' becomes 1.5. The loads passed here are whole numbers, so they pass through
            ' unchanged.
            sql += "" & FK_MatrizCurricular & ", 1, " & Fk_Ano & ", " & Ordem & ", 2, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & Replace(CStr(CargaHoraria), ",", ".") & ")"
            ' Empty parameter set, since every value is concatenated into the text.
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, InovarMais.Core.SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Inserts one row pairing a matrix entry with a subject-type id; CriaMatrizes calls it
        ''' once per Matriz.
        ''' </summary>
        Private Sub CriaLigacaoTipoDisciplina(Fk_MatrizCurricular As Integer, Fk_TipoDisciplina As Integer)
            Dim sql = "INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ("
            sql += "" & Fk_MatrizCurricular & ", " & Fk_TipoDisciplina & ", GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, InovarMais.Core.SQL.EmptyParam)
        End Sub

#End Region

#Region "Classe"
        ''' <summary>
        ''' Holder for one curriculum row. CriaMatrizes reads every property, and the three yearly
        ''' loads drive both the stored total and the per-year rows.
        ''' </summary>
        Private Class Matriz
            ''' <summary>
            ''' Written as FK_Disciplina; it must be an id that exists when the course is built.
            ''' </summary>
            Public Property idDisciplina As Integer
            ''' <summary>
            ''' Written as FK_GrupoOpcaoDisciplinar and used in the read-back match; 0 in every row
            ''' except the repeated general subjects 13 to 16.
            ''' </summary>
            Public Property idGrupo As Integer
            ''' <summary>
            ''' Stored in Categoria and bound as a parameter both on insert and on read-back.
            ''' </summary>
            Public Property componente As String
            ''' <summary>
            ''' Stored as the row's Ordem within the course and part of the read-back match.
            ''' </summary>
            Public Property ordem As Integer
            ''' <summary>
            ''' Goes only to the type link, never into the matrix row itself.
            ''' </summary>
            Public Property idTipo As Integer
            ''' <summary>
            ''' First-year load, written under year key 14 when non-zero.
            ''' </summary>
            Public Property carga10 As Integer
            ''' <summary>
            ''' Second-year load, written under year key 15 when non-zero.
            ''' </summary>
            Public Property carga11 As Integer
            ''' <summary>
            ''' Third-year load, written under year key 16 when non-zero.
            ''' </summary>
            Public Property carga12 As Integer

            ''' <summary>
            ''' Argument order matches the property order. The course lists depend on it, and
            ''' swapping two integer arguments would still compile while storing different data.
            ''' </summary>
            Public Sub New(idDisciplina As Integer, idGrupo As Integer, componente As String, ordem As Integer, idTipo As Integer, carga10 As Integer, carga11 As Integer,
                           carga12 As Integer)
                Me.idDisciplina = idDisciplina
                Me.idGrupo = idGrupo
                Me.componente = componente
                Me.ordem = ordem
                Me.idTipo = idTipo
                Me.carga10 = carga10
                Me.carga11 = carga11
                Me.carga12 = carga12
            End Sub
        End Class
#End Region

    End Class
End Namespace
