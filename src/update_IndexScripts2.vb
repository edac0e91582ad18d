Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix

#Region "2012.212"

    ''' <summary>
    ''' This upgrade step only adds subject records, 128 calls in one step. Run hands off to the
    ''' base MotherRun, and the work itself lives in ChildRun.
    ''' </summary>
    Class Regular_2012212
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Bd picks the database the step targets. Every step in these files returns BdGiae, the
        ''' same database the Q calls name explicitly.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                ' BdItem.BdGiae is returned straight from a read-only getter, so the target
                ' database is fixed for this class and every read of Bd yields the same member;
                ' sending the step to another database is a change to this single return.
                Return BdItem.BdGiae ''//<- "aqui qual o bd deve ser corrido"
            End Get
        End Property

        ''' <summary>
        ''' Each later step in these files returns a later CreatedOn, so the timestamps rise in the
        ''' same order as the Version strings.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' The six-integer Date constructor takes year, month, day, hour, minute and second
                ' and gives a Date whose Kind is Unspecified, so no time zone travels with it; a
                ' value out of range, such as month 13, throws ArgumentOutOfRangeException each
                ' time the property is read.
                Return New Date(2015, 4, 29, 17, 19, 0) ''//<- "ENTER DATE AND TIME OF CREATION"
            End Get
        End Property

        ''' <summary>
        ''' Run is the IUpdateBD entry point; it does no work of its own and passes pkEscola on
        ''' unchanged, so anything that must happen around the subject inserts belongs either in
        ''' RegularHelper or in ChildRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' MyBase binds this call to RegularHelper's MotherRun, so an override of MotherRun
            ' added to this class later would be bypassed here.
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' ChildRun is declared Overrides, so RegularHelper marks it overridable. The calls below
        ''' run strictly in the order written; if one of them throws, the rest are never reached,
        ''' leaving the earlier subjects created and the later ones not.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The first argument runs without gaps from 729 to 856, one number per call, and it is
            ' the only argument that differs on every line. Short names and abbreviations repeat:
            ' "T.C." is used by 765, 794 and 840, "P.T." by 741 and 749, and "Tec. Comando" by 794
            ' and 840. These values therefore cannot tell subjects apart. The last two arguments
            ' are 1 and True on every line of this step.
            CriaDisciplina(729, "Formação de Atitudes Integradoras", "F.A.Integradoras", "F.A.Integradoras", 1, True)
            ' The long name of 747 is this long name with " e Gestão" appended, so a prefix search
            ' on the second argument returns both records.
            CriaDisciplina(730, "Informática Aplicada à Contabilidade", "I.Apli.Contabilidade", "I.A.C.", 1, True)
            CriaDisciplina(731, "Contabilidade Financeira", "C.Financeira", "C.F.", 1, True)
            CriaDisciplina(732, "Analise Económica e Financeira", "A.E.Financeira", "A.E.F.", 1, True)
            CriaDisciplina(733, "Técnicas de Cálculo e Estatística", "T.C.Estatística", "T.C.E", 1, True)
            CriaDisciplina(734, "Administração de Empresas", "A.Empresas", "A.E.", 1, True)
            ' Four records in this step share the "Documentação e Legislação" start: 735
            ' Comercial, 736 Fiscal, 739 Comercial e Fiscal and 748 Comercial, Laboral e Fiscal;
            ' only the ending of the long name tells them apart.
            CriaDisciplina(735, "Documentação e Legislação Comercial", "D.L.Comercial", "D.L.C.", 1, True)
            CriaDisciplina(736, "Documentação e Legislação Fiscal", "D.L.Fiscal", "D.L.F.", 1, True)
            CriaDisciplina(737, "Gestão Empresarial e Pública", "G. Emp. Pública", "G.E.P.", 1, True)
            CriaDisciplina(738, "Contabilidade Empresarial", "Cont. Empresarial", "C.E.", 1, True)
            CriaDisciplina(739, "Documentação e Legislação Comercial e Fiscal", "Doc. Leg. Com. Fiscal", "D.L.C.F.", 1, True)
            CriaDisciplina(740, "Contabilidade Pública", "Cont. Pública", "C.P.", 1, True)
            CriaDisciplina(741, "Planificação do Território", "Plan. Território", "P.T.", 1, True)
            CriaDisciplina(742, "Estatística Geral e Probabilidades", "Est. Geral e Probabilidades", "E.G.P.", 1, True)
            CriaDisciplina(743, "Organização e Prática de Inquéritos", "Org. Prática Inquéritos", "O.P.I.", 1, True)
            ' "T.G." is passed again by 829 "Tratamento de Gás", so this fourth argument does not
            ' single out one subject.
            CriaDisciplina(744, "Técnicas de Gestão", "Téc. Gestão", "T.G.", 1, True)
            ' "Base de Dados" is the opening of 834's long name "Base de Dados e Redes e de
            ' Comunicação", so a prefix match on the name finds both.
            CriaDisciplina(745, "Base de Dados", "B. Dados", "B.D.", 1, True)
            CriaDisciplina(746, "Informática Aplicada à Estatística", "Inf. Apl. Estatística", "I.A.E.", 1, True)
            CriaDisciplina(747, "Informática Aplicada à Contabilidade e Gestão", "Inf. Apl. Contab. Geral", "I.A.C.G.", 1, True)
            ' The fourth argument is the empty string here. Only 782 and 828 do the same in this
            ' step; every other call passes a non-empty abbreviation.
            CriaDisciplina(748, "Documentação e Legislação Comercial, Laboral e Fiscal", "Doc. Leg. Com. Lab. e Fiscal", "", 1, True)
            CriaDisciplina(749, "Português Técnico", "Port. Técnico", "P.T.", 1, True)
            CriaDisciplina(750, "Inglês Técnico", "Ing. Técnico", "I.T.", 1, True)
            CriaDisciplina(751, "Francês Técnico", "Francês Téc.", "F.T.", 1, True)
            CriaDisciplina(752, "Gestão de Recursos Humanos", "G. Rec. Humanos", "G.R.H.", 1, True)
            CriaDisciplina(753, "Gestão Orçamental", "G. Orçamental", "G.O.", 1, True)
            ' The third and fourth arguments are the same string "F.Q." here, so the two
            ' abbreviated forms give no distinct values for this subject.
            CriaDisciplina(754, "Física-Quimica", "F.Q.", "F.Q.", 1, True)
            CriaDisciplina(755, "Agricultura Geral", "Agr. Geral", "A.G.", 1, True)
            CriaDisciplina(756, "Trabalhos de Campo e Oficinais", "Trab. Campo Oficinais", "T.C.O.", 1, True)
            CriaDisciplina(757, "Mecanização Agrícola", "Mec. Agrícola", "M.A.", 1, True)
            CriaDisciplina(758, "Topografia, Hídraulica e Construções Rurais", "Top. Híd. Const. Rurais", "T.H.C.R.", 1, True)
            CriaDisciplina(759, "Economia e Gestão", "Eco. Gestão", "E.G.", 1, True)
            CriaDisciplina(760, "Transformação, Conservação e Comercialização de Produtos Agro-Vegetais", "Trans. Con. Comer. Produtos Agro-Vegetais", "T.C.C.P.Agro-Vegetais", 1, True)
            ' All three name arguments are the identical string "Horto-Fruticultura"; 763 and 784
            ' repeat this pattern with a single word, while 729 and 774 only partly do.
            CriaDisciplina(761, "Horto-Fruticultura", "Horto-Fruticultura", "Horto-Fruticultura", 1, True)
            CriaDisciplina(762, "Culturas Arvenses e Industriais", "C. Arvenses e Indus.", "C.A.I.", 1, True)
            CriaDisciplina(763, "Fitossanidade", "Fitossanidade", "Fitossanidade", 1, True)
            CriaDisciplina(764, "Extensão e Desenvolvimento Rural", "Ex. Desen. Rural", "E.D.R.", 1, True)
            CriaDisciplina(765, "Tranalhos de Campo", "Trab. Campo", "T.C.", 1, True)
            CriaDisciplina(766, "Métodos de Análise Química", "Métodos de Análise Química", "M.A.Q.", 1, True)
            CriaDisciplina(767, "Transformação Agro-Alimentar", "Trans. Agro-Alimentar", "T.Agro-Alimentar", 1, True)
            CriaDisciplina(768, "Microbiologia Agro-Alimentar", "Micro. Agro-Alimentar", "M.Agro-Alimentar", 1, True)
            CriaDisciplina(769, "Controlo de Qualidade na Indústria Agro-Alimentar", "C. Q. I. Agro-Alimentar", "C.Q.I.Agro-Alimentar", 1, True)
            CriaDisciplina(770, "Informática Aplicada à Gestão", "Inf. Apl. Gestão", "I.A.G.", 1, True)
            CriaDisciplina(771, "Contabilidade Financeira e Analítica", "Cont. F. Analítica", "C.F.A.", 1, True)
            CriaDisciplina(772, "Agricultura Geral, Silvicultura e Mecanização Agrícola", "Agr. G. S. M. A.", "A.G.S.M.A.", 1, True)
            CriaDisciplina(773, "Zootecnia e Nutrição Animal", "Zoo. Nutrição Animal", "Z.N.A.", 1, True)
            CriaDisciplina(774, "Zootecnia", "Zootecnia", "Zootecnia", 1, True)
            CriaDisciplina(775, "Agricultura Geral e Mecanização", "Agr. G. M.", "A.G.M.", 1, True)
            CriaDisciplina(776, "Produção e Conservação de Forragem", "Prod. Conservação Forragem", "P.C.F.", 1, True)
            CriaDisciplina(777, "Higiene, Patologia e Terapêutica", "Hig. Patologia e Terapêutica", "H.P.T.", 1, True)
            CriaDisciplina(778, "Transformação, Conservação e Comercialização de Produtos Agro-Pecuários", "Trans. Con. Comer. Produtos Agro-Pecuários", "T.C.C.P.Agro-Pecuários", 1, True)
            CriaDisciplina(779, "Legislação, Ética e Deontologia Profissional", "Leg. Ética e Deon. Profissional", "L.E.D.P.", 1, True)
            CriaDisciplina(780, "Teoria e Prática de Jornalismo", "Teo. Prática Jornalismo", "T.P.J.", 1, True)
            CriaDisciplina(781, "Design e Comunicação Visual", "Design Com. Visual", "D.C.V.", 1, True)
            CriaDisciplina(782, "Teoria e Técnicas de Comunicação", "Teo. Téc. Comunicação", "", 1, True)
            CriaDisciplina(783, "Solos e Climas", "Solos Climas", "S.C.", 1, True)
            CriaDisciplina(784, "Topografia", "Topografia", "Topografia", 1, True)
            ' "S.A." is passed again by 831 "Serviços Auxiliares", another fourth argument that is
            ' shared between two subjects.
            CriaDisciplina(785, "Sistemas Agro-Florestais", "Sis. Agro-Florestais", "S.A.", 1, True)
            CriaDisciplina(786, "Silvicultura", "Silvicultura", "S.", 1, True)
            CriaDisciplina(787, "Legislação Florestal e Faunistica", "Leg. Florestal e Faunistica", "L.F.F.", 1, True)
            CriaDisciplina(788, "Mecanização e Exploração Florestal", "Mec. Expl. Florestal", "M.E.F.", 1, True)
            CriaDisciplina(789, "Extensão e Ordenamento Florestal", "Ex. Ord. Florestal", "E.O.F.", 1, True)
            CriaDisciplina(790, "Técnicas de Construção Cívil", "Téc. Const. Cívil", "T.C.C.", 1, True)
            CriaDisciplina(791, "Mediações e Orçamentos", "Med. Orçamentos", "M.O.", 1, True)
            ' Both the long name and the third argument contain a slash; the fourth argument
            ' "E./E." keeps it as well, as 800 does with "T.C./R.".
            CriaDisciplina(792, "Electricidade/Electrónica", "Ele./Electrónica", "E./E.", 1, True)
            CriaDisciplina(793, "Máquinas Eléctricas", "Máq. Eléctricas", "M.E.", 1, True)
            ' This long name and that of 840 differ only by the plural s in "Tecnologias", and the
            ' third and fourth arguments of the two calls are identical, so the first argument is
            ' the most reliable way to tell them apart.
            CriaDisciplina(794, "Tecnologias de Comando", "Tec. Comando", "T.C.", 1, True)
            CriaDisciplina(795, "Prática Oficinal", "Prát. Oficinal", "P.O.", 1, True)
            CriaDisciplina(796, "Electrónica do Audiovisual", "Ele. Audiovisual", "E.A.", 1, True)
            ' "T.M." is also the fourth argument of 799 and 817, which makes three subjects with
            ' the same value.
            CriaDisciplina(797, "Técnologias Multimédia", "Téc. Multimédia", "T.M.", 1, True)
            CriaDisciplina(798, "Tecnologias das Telecomunicações", "Tec. Telecomunicação", "T.T.", 1, True)
            CriaDisciplina(799, "Tecnologia Mecânica", "Tec. Mecânica", "T.M.", 1, True)
            CriaDisciplina(800, "Tecnologias de Comando/Robótica", "Tec. Comando/Robótica", "T.C./R.", 1, True)
            CriaDisciplina(801, "Instalações Eléctricas", "Ins. Eléctricas", "I.E.", 1, True)
            CriaDisciplina(802, "Tecnologias Eléctrica", "Tec. Elécrica", "T.E.", 1, True)
            ' "E.E." appears again in 836 "Elementos de Electricidade", so this abbreviation is
            ' shared by two records.
            CriaDisciplina(803, "Electrotecnia e Electrónica", "Ele. Electrónica", "E.E.", 1, True)
            CriaDisciplina(804, "Automação e Comando", "Auto. Comando", "A.C.", 1, True)
            CriaDisciplina(805, "Instrumentação Industrial", "Ins. Industrial", "I.I.", 1, True)
            CriaDisciplina(806, "Tecnologia Electrónica Auto", "Tec. Ele. Auto", "T.E.A.", 1, True)
            CriaDisciplina(807, "Geologia Geral", "Geologia G.", "G.G.", 1, True)
            CriaDisciplina(808, "Electrotecnia", "Electrotecnia", "E.", 1, True)
            CriaDisciplina(809, "Pesquisa e Prospecção", "Pesq. Prospecção", "P.P.", 1, True)
            CriaDisciplina(810, "Estudo de Jazidas Petrolíferas", "Est. Jazidas Petrolíferas", "E.J.P.", 1, True)
            ' 811, 812 and 856 all pass "T.P.", while 741 and 749 pass the reversed "P.T.", so
            ' five subjects in this step share one of these two strings.
            CriaDisciplina(811, "Tecnologia de Perfuração", "Tec. Perfuração", "T.P.", 1, True)
            CriaDisciplina(812, "Tecnologia de Produção", "Tec. Produção", "T.P.", 1, True)
            CriaDisciplina(813, "Tecnologia Geral de Máquinas", "Tec. Geral Máquinas", "T.G.M.", 1, True)
            CriaDisciplina(814, "Instrumentação e Controle", "Ins. Controle", "I.C.", 1, True)
            CriaDisciplina(815, "Segurança e Meio Ambiente", "Seg. Meio Ambiente", "S.M.A.", 1, True)
            CriaDisciplina(816, "Mineralogia e Petrologia", "Min. Petrologia", "M.P.", 1, True)
            CriaDisciplina(817, "Tecnologia Mineira", "Tec. Mineira", "T.M.", 1, True)
            CriaDisciplina(818, "Jazigos Minerais", "J. Minerais", "J.M.", 1, True)
            CriaDisciplina(819, "Levantamento e Prospecção", "Lev. Prospecção", "L.P.", 1, True)
            CriaDisciplina(820, "Preparação de Minérios", "Prep. Minérios", "P.M.", 1, True)
            CriaDisciplina(821, "Técnicas de Reparação de Equipamentos Informáticos", "Téc. Rep. Equip. Informáticos", "T.R.E.I.", 1, True)
            CriaDisciplina(822, "Sistemas de Exploração e Arquitectura de Computadores", "Sis. Expl. Arq. Comp.", "S.E.A.C.", 1, True)
            CriaDisciplina(823, "Tecnologias de Informação e de Comunicação", "Tec. Info. Comunicação", "T.I.C.", 1, True)
            CriaDisciplina(824, "Química de Petróleos", "Química Petróleos", "Q.P.", 1, True)
            CriaDisciplina(825, "Mecânica dos Fluidos", "Mec. Fuidos", "M.F.", 1, True)
            CriaDisciplina(826, "Reservatórios Separadores e Permutadores", "Reserv. Sep. Permutadores", "R.S.P.", 1, True)
            CriaDisciplina(827, "Processos Industriais", "Proc. Industriais", "P.I.", 1, True)
            ' This is the third call with an empty fourth argument, alongside 748 and 782.
            CriaDisciplina(828, "Síntese Petroquímica", "Sínt. Petroquímica", "", 1, True)
            CriaDisciplina(829, "Tratamento de Gás", "Trat. Gás", "T.G.", 1, True)
            CriaDisciplina(830, "Máquinas e Corrosão", "Máq. Corrosão", "M.C.", 1, True)
            CriaDisciplina(831, "Serviços Auxiliares", "Serv. Auxiliares", "S.A.", 1, True)
            CriaDisciplina(832, "Organização e Administração de Empresas", "Org. Admin. Empresas", "O.A.E.", 1, True)
            CriaDisciplina(833, "Sistemas de Informação", "Sis. Informação", "S.I.", 1, True)
            CriaDisciplina(834, "Base de Dados e Redes e de Comunicação", "B.D. R. de Com.", "B.D.R.C.", 1, True)
            CriaDisciplina(835, "Redes Informáticas", "Redes Inf.", "R.I.", 1, True)
            CriaDisciplina(836, "Elementos de Electricidade", "Ele. Electricidade", "E.E.", 1, True)
            CriaDisciplina(837, "Desenho de Construções Mecânicas", "D. Construções Mecânicas", "D.C.M.", 1, True)
            CriaDisciplina(838, "Manutenção de Máquinas", "Manu. Máquinas", "M.M.", 1, True)
            CriaDisciplina(839, "Elementos de Máquinas e Qualidade", "Ele. Máq. Qualidade", "E.M.Q.", 1, True)
            ' This call repeats the third and fourth arguments of 794; among those compared so
            ' far, only the first argument and the missing s in the long name differ.
            CriaDisciplina(840, "Tecnologia de Comando", "Tec. Comando", "T.C.", 1, True)
            CriaDisciplina(841, "Fundamentos da Comunicação e Informação", "F. Comunicação e Informação", "F.C.I.", 1, True)
            CriaDisciplina(842, "Design", "Design", "D.", 1, True)
            CriaDisciplina(843, "Áudio e Video", "Áud. e Video", "A.V.", 1, True)
            CriaDisciplina(844, "Termodinãmica Aplicada", "Termodinãmica Apl.", "T.A.", 1, True)
            CriaDisciplina(845, "Práticas Oficinais (e Laboratoriais)", "Prát. Ofi. Laboratoriais", "P.O.L.", 1, True)
            CriaDisciplina(846, "Tecnologia de Máquinas e Motores", "Tec. Máq. Motores", "T.M.M.", 1, True)
            CriaDisciplina(847, "Prática Oficinal de Mecânico", "Prát. Ofi. Mecânico", "P.O.M.", 1, True)
            CriaDisciplina(848, "Elementos de Máquinas", "Ele. Máquinas", "E.M.", 1, True)
            CriaDisciplina(849, "Técnicas de Laboratório", "Téc. Laboratório", "T.L.", 1, True)
            CriaDisciplina(850, "Química Analítica", "Química Analítica", "Q.A.", 1, True)
            CriaDisciplina(851, "Ecologia e Poluição", "Eco. Poluição", "E.P.", 1, True)
            CriaDisciplina(852, "Controle da Qualidade", "C. Qualidade", "C.Q.", 1, True)
            CriaDisciplina(853, "Química Orgânica", "Química Orgânica", "Q.O.", 1, True)
            CriaDisciplina(854, "Tecnologias de Química", "Tec. Química", "T.Q.", 1, True)
            CriaDisciplina(855, "Métodos Instrumentais de Análise", "Métodos I. Análise", "M.I.A.", 1, True)
            ' This is the last call and closes the range at 856; the next number above the range
            ' is 857.
            CriaDisciplina(856, "Técnologia de Petróleos", "Tec. Petróleos", "T.P.", 1, True)

        End Sub

        ''' <summary>
        ''' The Version string matches the region name and the class suffix. Changing one of the
        ''' three without the others breaks that correspondence.
        ''' </summary>
        Public Overrides Function Version() As String
            ' Version is declared Overrides, so RegularHelper marks it overridable; the string is
            ' a compile-time literal, and each instance of this class therefore reports the same
            ' value.
            Return "2012.212" ''//<- "CORRECT VERSION"
        End Function
    End Class

#End Region

#Region "2012.213"

    ''' <summary>
    ''' This step creates the A_PropostaDeApoio table and nothing else.
    ''' </summary>
    Class Regular_2012213
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' The getter has the same shape as in the 2012.212 step: a read-only property with no
        ''' backing field.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                ' The same BdItem member as in the 2012.212 step is returned, so both steps act on
                ' one database.
                Return BdItem.BdGiae ''//<- "aqui qual o bd deve ser corrido"
            End Get
        End Property

        ''' <summary>
        ''' CreatedOn is computed afresh on every read rather than stored, which matters only if a
        ''' caller compares the returned instances.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' This value is later than the one in 2012.212 and earlier than the one in
                ' 2012.214, which keeps the CreatedOn order the same as the Version order for
                ' these three classes.
                Return New Date(2015, 5, 8, 17, 19, 0) ''//<- "ENTER DATE AND TIME OF CREATION"
            End Get
        End Property

        ''' <summary>
        ''' Run is identical to the one in 2012.212: it holds no logic of its own, and this class
        ''' differs from the others only in Bd, CreatedOn, ChildRun and Version.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Calling through MyBase ties this step to RegularHelper's MotherRun, the same route
            ' the other two steps use.
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' The dictionary is built inline on each call, so a second call to ChildRun builds a new
        ''' instance. With the default comparer, keys are case-sensitive, so "Obs" and "OBS" would
        ''' both be accepted as separate keys. Dictionary(Of TKey, TValue) also has no documented
        ''' enumeration order, so column order in the table is not promised by the dictionary
        ''' itself.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The dictionary keys become the column names. A collection initializer calls Add, so
            ' listing a name twice throws ArgumentException before CriaTabela runs. The table gets
            ' four columns: three INT columns and Obs as VARCHAR_8000.
            CriaTabela("A_PropostaDeApoio",
                       New Dictionary(Of String, BDs.DataType) From {
                           {"FK_Aluno", BDs.DataType.INT},
                           {"FK_Disciplina", BDs.DataType.INT},
                           {"AnoLetivo", BDs.DataType.INT},
                           {"Obs", BDs.DataType.VARCHAR_8000}
                           },
                       ""
                      )

        End Sub

        ''' <summary>
        ''' Version is paired with the region name "2012.213" and the class suffix 2012213, in the
        ''' same way as the step above.
        ''' </summary>
        Public Overrides Function Version() As String
            ' The literal is the only value this class reports as its version.
            Return "2012.213" ''//<- "CORRECT VERSION"
        End Function
    End Class

#End Region


#Region "2012.214"

    ''' <summary>
    ''' This step adds six grading-criteria columns to M_LinhaMatriculaNotas.
    ''' </summary>
    Class Regular_2012214
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' The getter has the same shape as the two steps above and returns a fixed member.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                ' This step names the same database as 2012.212 and 2012.213, so all three steps
                ' act on BdGiae.
                Return BdItem.BdGiae ''//<- "aqui qual o bd deve ser corrido"
            End Get
        End Property

        ''' <summary>
        ''' The value is recomputed on each read, as in the other steps; no field holds it.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' The hour and minute here differ from those in the earlier two steps, but the day
                ' is later, so the order of the three steps is still kept.
                Return New Date(2015, 5, 25, 11, 0, 0) ''//<- "ENTER DATE AND TIME OF CREATION"
            End Get
        End Property

        ''' <summary>
        ''' Run only forwards its argument; all column work is in ChildRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' MyBase.MotherRun receives the same pkEscola that Run received.
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' The six CriaCampo calls are independent statements; if one throws, the columns created
        ''' before it remain and the ones after it are not attempted.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' One column is added per period suffix, 1P to 3P. A further period would need both a
            ' column here and a Raschunho column below.
            CriaCampo("NotaCriterios1P", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_255, Nothing)
            ' The second period column uses the same table, type and final argument as the 1P
            ' column; only the suffix in the name changes.
            CriaCampo("NotaCriterios2P", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_255, Nothing)
            ' This is the last of the VARCHAR_255 columns; a failure here leaves 1P and 2P in
            ' place and skips all three Raschunho columns.
            CriaCampo("NotaCriterios3P", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_255, Nothing)

            ' The Raschunho columns are VARCHAR_8000, wider than the VARCHAR_255 columns above.
            ' Each one pairs with the column of the same 1P, 2P or 3P suffix, and all six go into
            ' M_LinhaMatriculaNotas.
            CriaCampo("NotaCriterios1PRaschunho", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_8000, Nothing)
            ' This column pairs with NotaCriterios2P by suffix; both names share the
            ' "NotaCriterios" stem, so the two columns differ only in their "Raschunho" ending.
            CriaCampo("NotaCriterios2PRaschunho", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_8000, Nothing)
            ' This is the final call of the step; after it returns, all six columns named here
            ' have been requested on M_LinhaMatriculaNotas.
            CriaCampo("NotaCriterios3PRaschunho", "M_LinhaMatriculaNotas", BDs.DataType.VARCHAR_8000, Nothing)
        End Sub

        ''' <summary>
        ''' Version follows the same region-and-suffix pairing as the two classes above.
        ''' </summary>
        Public Overrides Function Version() As String
            ' The literal is the value this class reports as its version.
            Return "2012.214" ''//<- "CORRECT VERSION"
        End Function
    End Class

#End Region

End Namespace
