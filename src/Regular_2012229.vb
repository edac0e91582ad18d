' Registers an update step for the Regular database item, with the version string 2012.229, that
' adds three three-year licenciatura curricula: Direção de Orquestra, Instrumentista de Orquestra
' and Piano para Música de Câmara e Acompanhamento. Run passes pkEscola to the inherited
' MotherRun. ChildRun holds the update's steps in a fixed order: it calls
' DisponibilizaTipoDeAvaliacaoPara, adds the Semestre and ECTS columns to
' C_DistribuicaoCurricular, creates the disciplines by numeric id, and then builds each
' curriculum. The curriculum builders refer to disciplines only by those ids, so discipline
' creation has to come first. Each builder adds its semester rows only when creating the
' curriculum header returns True.
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Implements IUpdateBD on top of RegularHelper. DisponibilizaTipoDeAvaliacaoPara, CriaCampo,
''' CriaDisciplina, CriaCurriculoLicenciatura and CriaMatrizEDistribuicaoCurricularLicenciatura are
''' called unqualified and are not defined in this class. The class holds no fields, so all of its
''' behaviour comes from the constant arguments in its calls.
''' </summary>
Class Regular_2012229
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Tells an IUpdateBD consumer which database item this step targets. It is fixed to
    ''' BdItem.Regular and does not depend on the school passed to Run.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    ''' <summary>
    ''' Identifies this step through IUpdateBD with a constant timestamp. Each call builds a new
    ''' DateTime from literal parts, so every instance and every call reports an equal value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 8, 31, 11, 18, 00)
        End Get
    End Property

    ''' <summary>
    ''' Entry point required by IUpdateBD. It does no work of its own and forwards pkEscola
    ''' unchanged to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Any exception thrown further down is not caught here, so it propagates to whoever called
        ' Run.
        MyBase.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Holds this update's content as the override of the base hook. The body never reads pkEscola,
    ''' so the same disciplines and curricula are written whatever school value arrives. There is no
    ''' Try block, so a failing call stops every later step: if a CriaDisciplina call throws, none
    ''' of the three curricula below are attempted. The order matters because curriculum rows refer
    ''' to discipline ids and pass a semester index and a float value that line up with the Semestre
    ''' INT and ECTS FLOAT columns created first.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Já criado pelo 2012.223
        DisponibilizaTipoDeAvaliacaoPara(45, 2)

        ' Cria Campo Semestre
        CriaCampo("Semestre", "C_DistribuicaoCurricular", BDs.DataType.INT, 0)
        ' Cria Campo Créd ECTS
        CriaCampo("ECTS", "C_DistribuicaoCurricular", BDs.DataType.FLOAT, 0)

        ' Regulamento: Despacho 6335/2011
        CriaDisciplina(959, "Direção de Orquestra I", "Dir.Orq.I", "DOI", 1,
                       True)
        CriaDisciplina(960, "Direção de Orquestra II", "Dir.Orq.II", "DOII", 1,
                       True)
        CriaDisciplina(961, "Direção de Orquestra III", "Dir.Orq.III", "DOIII", 1,
                       True)
        CriaDisciplina(962, "Direção de Orquestra IV", "Dir.Orq.IV", "DOIV", 1,
                       True)
        CriaDisciplina(963, "Direção de Orquestra V", "Dir.Orq.V", "DOV", 1,
                       True)
        CriaDisciplina(964, "Direção de Orquestra VI", "Dir.Orq.VI", "DOVI", 1,
                       True)
        ' Ids 965 to 970 pair with 959 to 964 semester by semester in the Direção de Orquestra
        ' curriculum. There they take the second row of each block, with 4.0 and 7.0.
        CriaDisciplina(965, "Teoria e Técnica de Direção de Orquestra I", "Teo.Téc.Dir.Orq.I", "TTDOI", 1,
                       True)
        CriaDisciplina(966, "Teoria e Técnica de Direção de Orquestra II", "Teo.Téc.Dir.Orq.II", "TTDOII", 1,
                       True)
        CriaDisciplina(967, "Teoria e Técnica de Direção de Orquestra III", "Teo.Téc.Dir.Orq.III", "TTDOIII", 1,
                       True)
        CriaDisciplina(968, "Teoria e Técnica de Direção de Orquestra IV", "Teo.Téc.Dir.Orq.IV", "TTDOIV", 1,
                       True)
        CriaDisciplina(969, "Teoria e Técnica de Direção de Orquestra V", "Teo.Téc.Dir.Orq.V", "TTDOV", 1,
                       True)
        CriaDisciplina(970, "Teoria e Técnica de Direção de Orquestra VI", "Teo.Téc.Dir.Orq.VI", "TTDOVI", 1,
                       True)
        ' This series starts a lower id range, 869 to 898, while the preceding series used 959 to
        ' 970. Ids therefore do not follow the order in which the disciplines are created, and the
        ' curricula must use the exact numbers.
        CriaDisciplina(869, "Instrumentação e Orquestração I", "Ins.Orq.I", "IOI", 1,
                       True)
        CriaDisciplina(870, "Instrumentação e Orquestração II", "Ins.Orq.II", "IOII", 1,
                       True)
        CriaDisciplina(871, "Instrumentação e Orquestração III", "Ins.Orq.III", "IOIII", 1,
                       True)
        CriaDisciplina(872, "Instrumentação e Orquestração IV", "Ins.Orq.IV", "IOIV", 1,
                       True)
        CriaDisciplina(873, "Instrumentação e Orquestração V", "Ins.Orq.V", "IOV", 1,
                       True)
        CriaDisciplina(874, "Instrumentação e Orquestração VI", "Ins.Orq.VI", "IOVI", 1,
                       True)
        ' Only four numerals exist here, 875 to 878, so Direção de Orquestra uses this series in
        ' semesters 1 to 4 only. Acústica e Organologia takes its slot in semesters 5 and 6.
        CriaDisciplina(875, "Redução de Partituras ao Piano I", "Red.Par.Pia.I", "RPPI", 1,
                       True)
        CriaDisciplina(876, "Redução de Partituras ao Piano II", "Red.Par.Pia.II", "RPPII", 1,
                       True)
        CriaDisciplina(877, "Redução de Partituras ao Piano III", "Red.Par.Pia.III", "RPPIII", 1,
                       True)
        CriaDisciplina(878, "Redução de Partituras ao Piano IV", "Red.Par.Pia.IV", "RPPIV", 1,
                       True)
        CriaDisciplina(879, "Análise Especializada I", "Aná.Esp.I", "AEI", 1,
                       True)
        CriaDisciplina(880, "Análise Especializada II", "Aná.Esp.II", "AEII", 1,
                       True)
        CriaDisciplina(881, "Análise Especializada III", "Aná.Esp.III", "AEIII", 1,
                       True)
        CriaDisciplina(882, "Análise Especializada IV", "Aná.Esp.IV", "AEIV", 1,
                       True)
        CriaDisciplina(883, "Análise Especializada V", "Aná.Esp.V", "AEV", 1,
                       True)
        CriaDisciplina(884, "Análise Especializada VI", "Aná.Esp.VI", "AEVI", 1,
                       True)
        CriaDisciplina(885, "História da Música I", "His.Mús.I", "HMI", 1,
                       True)
        CriaDisciplina(886, "História da Música II", "His.Mús.II", "HMII", 1,
                       True)
        CriaDisciplina(887, "Harmonia e Contraponto I", "Har.Con.I", "HCI", 1,
                       True)
        CriaDisciplina(888, "Harmonia e Contraponto II", "Har.Con.II", "HCII", 1,
                       True)
        CriaDisciplina(889, "Harmonia e Contraponto III", "Har.Con.III", "HCIII", 1,
                       True)
        CriaDisciplina(890, "Harmonia e Contraponto IV", "Har.Con.IV", "HCIV", 1,
                       True)
        CriaDisciplina(891, "Harmonia e Contraponto V", "Har.Con.V", "HCV", 1,
                       True)
        CriaDisciplina(892, "Harmonia e Contraponto VI", "Har.Con.VI", "HCVI", 1,
                       True)
        ' Ids 893 and 894 fill the history slot in the second year of all three curricula. They
        ' follow 885 and 886 from the first year.
        CriaDisciplina(893, "História e Sociologia da Música I", "His.Soc.Mus.I", "HSMI", 1,
                       True)
        CriaDisciplina(894, "História e Sociologia da Música II", "His.Soc.Mus.II", "HSMII", 1,
                       True)
        ' Ids 895 and 896 fill the third-year history slot in Direção de Orquestra and
        ' Instrumentista de Orquestra. Piano para Música de Câmara e Acompanhamento uses 957 and
        ' 958 there instead.
        CriaDisciplina(895, "História da Música e da Orquestra I", "His.Mús.Orq.I", "HMOI", 1,
                       True)
        CriaDisciplina(896, "História da Música e da Orquestra II", "His.Mús.Orq.II", "HMOII", 1,
                       True)
        CriaDisciplina(897, "Acústica e Organologia I", "Acú.Org.I", "AOI", 1,
                       True)
        CriaDisciplina(898, "Acústica e Organologia II", "Acú.Org.II", "AOII", 1,
                       True)
        ' Repertório e Excertos de Orquestra (899 to 904) is used only by Instrumentista de
        ' Orquestra, as the second row of each semester with 1.0 and 3.0.
        CriaDisciplina(899, "Repertório e Excertos de Orquestra I", "Rep.Exc.Orq.I", "REOI", 1,
                       True)
        CriaDisciplina(900, "Repertório e Excertos de Orquestra II", "Rep.Exc.Orq.II", "REOII", 1,
                       True)
        CriaDisciplina(901, "Repertório e Excertos de Orquestra III", "Rep.Exc.Orq.III", "REOIII", 1,
                       True)
        CriaDisciplina(902, "Repertório e Excertos de Orquestra IV", "Rep.Exc.Orq.IV", "REOIV", 1,
                       True)
        CriaDisciplina(903, "Repertório e Excertos de Orquestra V", "Rep.Exc.Orq.V", "REOV", 1,
                       True)
        CriaDisciplina(904, "Repertório e Excertos de Orquestra VI", "Rep.Exc.Orq.VI", "REOVI", 1,
                       True)
        ' Only numerals III to VI are created here (905 to 908). Instrumentista de Orquestra uses
        ' them in semesters 3 to 6 and uses ids 320 and 321, which this method does not create, in
        ' semesters 1 and 2.
        CriaDisciplina(905, "Instrumento III", "I.III", "IIII", 1,
                       True)
        CriaDisciplina(906, "Instrumento IV", "I.IV", "IIV", 1,
                       True)
        CriaDisciplina(907, "Instrumento V", "I.V", "IV", 1,
                       True)
        CriaDisciplina(908, "Instrumento VI", "I.VI", "IVI", 1,
                       True)
        ' Música de Câmara (909 to 914) is shared by two curricula with different values.
        ' Instrumentista de Orquestra passes 1.0 and 4.0, while Piano para Música de Câmara e
        ' Acompanhamento passes 2.0 and 6.0 for the same ids.
        CriaDisciplina(909, "Música de Câmara I", "Mús.Câm.I", "MCI", 1,
                       True)
        CriaDisciplina(910, "Música de Câmara II", "Mús.Câm.II", "MCII", 1,
                       True)
        CriaDisciplina(911, "Música de Câmara III", "Mús.Câm.III", "MCIII", 1,
                       True)
        CriaDisciplina(912, "Música de Câmara IV", "Mús.Câm.IV", "MCIV", 1,
                       True)
        CriaDisciplina(913, "Música de Câmara V", "Mús.Câm.V", "MCV", 1,
                       True)
        CriaDisciplina(914, "Música de Câmara VI", "Mús.Câm.VI", "MCVI", 1,
                       True)
        CriaDisciplina(915, "Orquestra I", "Orq.I", "OI", 1,
                       True)
        CriaDisciplina(916, "Orquestra II", "Orq.II", "OII", 1,
                       True)
        CriaDisciplina(917, "Orquestra III", "Orq.III", "OIII", 1,
                       True)
        CriaDisciplina(918, "Orquestra IV", "Orq.IV", "OIV", 1,
                       True)
        CriaDisciplina(919, "Orquestra V", "Orq.V", "OV", 1,
                       True)
        CriaDisciplina(920, "Orquestra VI", "Orq.VI", "OVI", 1,
                       True)
        ' Análise Musical (921 to 926) is shared by Instrumentista de Orquestra and Piano para
        ' Música de Câmara e Acompanhamento. Both pass identical values, Teórico/Prática,
        ' Coletiva, 2.0 and 2.0.
        CriaDisciplina(921, "Análise Musical I", "Aná.Mus.I", "AMI", 1,
                       True)
        CriaDisciplina(922, "Análise Musical II", "Aná.Mus.II", "AMII", 1,
                       True)
        CriaDisciplina(923, "Análise Musical III", "Aná.Mus.III", "AMIII", 1,
                       True)
        CriaDisciplina(924, "Análise Musical IV", "Aná.Mus.IV", "AMIV", 1,
                       True)
        CriaDisciplina(925, "Análise Musical V", "Aná.Mus.V", "AMV", 1,
                       True)
        CriaDisciplina(926, "Análise Musical VI", "Aná.Mus.VI", "AMVI", 1,
                       True)
        ' Only four numerals exist (929 to 932), so Formação Auditiva appears in semesters 1 to 4
        ' of the two curricula that use it. There it is the only row passing 1.5. Ids 927 and 928
        ' are not created by this method.
        CriaDisciplina(929, "Formação Auditiva I", "For.Aud.I", "FAI", 1,
                       True)
        CriaDisciplina(930, "Formação Auditiva II", "For.Aud.II", "FAII", 1,
                       True)
        CriaDisciplina(931, "Formação Auditiva III", "For.Aud.III", "FAIII", 1,
                       True)
        CriaDisciplina(932, "Formação Auditiva IV", "For.Aud.IV", "FAIV", 1,
                       True)
        CriaDisciplina(933, "Criatividade Musical I", "Cri.Mus.I", "CMI", 1,
                       True)
        CriaDisciplina(934, "Criatividade Musical II", "Cri.Mus.II", "CMII", 1,
                       True)
        CriaDisciplina(935, "Projeto de Campo I", "Pro.Cam.I", "PCI", 1,
                       True)
        CriaDisciplina(936, "Projeto de Campo II", "Pro.Cam.II", "PCII", 1,
                       True)
        CriaDisciplina(937, "Músicas do Mundo I", "Mús.Mun.I", "MMI", 1,
                       True)
        CriaDisciplina(938, "Músicas do Mundo II", "Mús.Mun.II", "MMII", 1,
                       True)
        CriaDisciplina(939, "Piano I", "Pia.I", "PI", 1,
                       True)
        CriaDisciplina(940, "Piano II", "Pia.II", "PII", 1,
                       True)
        CriaDisciplina(941, "Piano III", "Pia.III", "PIII", 1,
                       True)
        CriaDisciplina(942, "Piano IV", "Pia.IV", "PIV", 1,
                       True)
        CriaDisciplina(943, "Piano V", "Pia.V", "PV", 1,
                       True)
        CriaDisciplina(944, "Piano VI", "Pia.VI", "PVI", 1,
                       True)
        ' Acompanhamento Instrumental ao Piano (945 to 950) supplies the Individual row with 1.0
        ' and 4.0 in every semester of the piano curriculum.
        CriaDisciplina(945, "Acompanhamento Instrumental ao Piano I", "Aco.Ins.Pia.I", "AIPI", 1,
                       True)
        CriaDisciplina(946, "Acompanhamento Instrumental ao Piano II", "Aco.Ins.Pia.II", "AIPII", 1,
                       True)
        CriaDisciplina(947, "Acompanhamento Instrumental ao Piano III", "Aco.Ins.Pia.III", "AIPIII", 1,
                       True)
        CriaDisciplina(948, "Acompanhamento Instrumental ao Piano IV", "Aco.Ins.Pia.IV", "AIPIV", 1,
                       True)
        CriaDisciplina(949, "Acompanhamento Instrumental ao Piano V", "Aco.Ins.Pia.V", "AIPV", 1,
                       True)
        CriaDisciplina(950, "Acompanhamento Instrumental ao Piano VI", "Aco.Ins.Pia.VI", "AIPVI", 1,
                       True)
        ' Long names are split across two source lines only for layout; the arguments are in the
        ' same order as the shorter calls. Ids 951 to 954 fill the 3.0 row of the piano curriculum
        ' in semesters 1 to 4.
        CriaDisciplina(951, "Leitura à 1ª Vista, Transposição, Redução de Partituras ao Piano I",
                       "Lei.Pri.Vis.Tra.Red.Par.Pia.I", "LPVTRPPI", 1, True)
        CriaDisciplina(952, "Leitura à 1ª Vista, Transposição, Redução de Partituras ao Piano II",
                       "Lei.Pri.Vis.Tra.Red.Par.Pia.II", "LPVTRPPII", 1, True)
        CriaDisciplina(953, "Leitura à 1ª Vista, Transposição, Redução de Partituras ao Piano III",
                       "Lei.Pri.Vis.Tra.Red.Par.Pia.III", "LPVTRPPIII", 1, True)
        CriaDisciplina(954, "Leitura à 1ª Vista, Transposição, Redução de Partituras ao Piano IV",
                       "Lei.Pri.Vis.Tra.Red.Par.Pia.IV", "LPVTRPPIV", 1, True)
        ' Ids 955 and 956 continue the 951 to 954 series in semesters 5 and 6 of the piano
        ' curriculum with the same Prática, Individual, 1.0 and 3.0 values, though under shorter
        ' names.
        CriaDisciplina(955, "Leitura à 1ª Vista V", "Lei.Pri.Vis.V", "LPVV", 1,
                       True)
        CriaDisciplina(956, "Leitura à 1ª Vista VI", "Lei.Pri.Vis.VI", "LPVVI", 1,
                       True)
        ' Ids 957 and 958 take the third-year history slot of the piano curriculum, where the
        ' other two curricula use 895 and 896.
        CriaDisciplina(957, "História e Repertório de Piano, Música de Câmara e Canto I",
                       "His.Rep.Pia.Mús.Câm.Can.I", "HRPMCCI", 1, True)
        CriaDisciplina(958, "História e Repertório de Piano, Música de Câmara e Canto II",
                       "His.Rep.Pia.Mús.Câm.Can.II", "HRPMCCII", 1, True)

        ' Regulamento: Despacho 6335/2011
        ' Quadro 3 – Direção de Orquestra
        ' Regulamento: Despacho 8234/2014
        ' Quadro 2 – Direção de Orquestra
        CriaDirecaoOrquestra()
        ' Regulamento: Despacho 8234/2014
        ' Quadro 2 – Instrumentista de Orquestra
        CriaInstrumentistaOrquestra()
        ' Regulamento: Despacho 6335/2011
        ' Quadro 5 – Piano para Música de Câmara e Acompanhamento
        CriaPianoMusicaCamaraAcompanhamento()
    End Sub

    ''' <summary>
    ''' Returns the version label for this update as a literal string; its digits match the numeric
    ''' suffix of the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.229"
    End Function

    ''' <summary>
    ''' Builds curriculum 573 as six blocks of seven rows, one block per semester, 42 rows in all.
    ''' Each row passes the curriculum id, a discipline id, 0, a type (Prática or Teórico/Prática),
    ''' a regime (Coletiva or Individual), a float, a year enum, a semester index 1 to 6 and a final
    ''' float.
    ''' </summary>
    Private Sub CriaDirecaoOrquestra()
        ' The header call and every row below must use the same id, 573. When the call returns
        ' False, the If skips every row, so no distribution data is written for this curriculum in
        ' that case.
        If (CriaCurriculoLicenciatura("Direção de Orquestra",
                                      "Diretores de Orquestras e Professores de Classes " _
            & "de Conjunto do Ensino Vocacional Artístico", 573)) Then
            ' 1.º ano 1.º Semestre
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 959, 0, "Prática", _
                                                          "Coletiva", 5.0, AnoLicenciatura.Primeiro, 1, 11.0)
            ' In each block the year enum and semester index move together: semesters 1 and 2 use
            ' Primeiro, 3 and 4 use Segundo, and 5 and 6 use Terceiro. The final values of this
            ' block sum to 30: 11 + 7 + 3 + 3 + 2 + 2 + 2.
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 965, 0, "Prática", _
                                                          "Coletiva", 4.0, AnoLicenciatura.Primeiro, 1, 7.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 869, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Primeiro, 1, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 875, 0, "Teórico/Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 1, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 879, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Primeiro, 1, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 885, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 1, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 887, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 1, 2.0)
            ' 1.º ano 2.º Semestre
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 960, 0, "Prática", _
                                                          "Coletiva", 5.0, AnoLicenciatura.Primeiro, 2, 11.0)
            ' Each id here is one above its semester 1 counterpart, for example 959 to 960, 965 to
            ' 966, 869 to 870 and 885 to 886. The per-row values repeat unchanged, so the block
            ' again totals 30.
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 966, 0, "Prática", _
                                                          "Coletiva", 4.0, AnoLicenciatura.Primeiro, 2, 7.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 870, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Primeiro, 2, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 876, 0, "Teórico/Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 2, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 880, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Primeiro, 2, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 886, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 2, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 888, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 2, 2.0)
            ' 2.º ano 1.º Semestre (3.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 961, 0, "Prática", _
                                                          "Coletiva", 5.0, AnoLicenciatura.Segundo, 3, 11.0)
            ' From the third semester on, the history slot moves from 885/886 to 893/894 with the
            ' same 2.0 and 2.0 values. The year enum changes to Segundo while the semester index
            ' keeps counting, here 3.
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 967, 0, "Prática", _
                                                          "Coletiva", 4.0, AnoLicenciatura.Segundo, 3, 7.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 871, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Segundo, 3, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 877, 0, "Teórico/Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 3, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 881, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Segundo, 3, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 893, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 3, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 889, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 3, 2.0)
            ' 2.º ano 2.º Semestre (4.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 962, 0, "Prática", _
                                                          "Coletiva", 5.0, AnoLicenciatura.Segundo, 4, 11.0)
            ' This is the last block that uses Redução de Partituras ao Piano (878), because that
            ' series ends at IV. The block still totals 30.
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 968, 0, "Prática", _
                                                          "Coletiva", 4.0, AnoLicenciatura.Segundo, 4, 7.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 872, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Segundo, 4, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 878, 0, "Teórico/Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 4, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 882, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Segundo, 4, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 894, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 4, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 890, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 4, 2.0)
            ' 3.º ano 1.º Semestre (5.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 963, 0, "Prática", _
                                                          "Coletiva", 5.0, AnoLicenciatura.Terceiro, 5, 11.0)
            ' With 875 to 878 used up, Acústica e Organologia I (897) takes the seventh row with
            ' 1.0 and 3.0. Análise Especializada, Teórico/Prática, Coletiva, 1.0 and 2.0, sits
            ' between the 873 and 895 rows. The total stays at 30: 11 + 7 + 3 + 2 + 2 + 3 + 2.
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 969, 0, "Prática", _
                                                          "Coletiva", 4.0, AnoLicenciatura.Terceiro, 5, 7.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 873, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 883, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 895, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 897, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 891, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 5, 2.0)
            ' 3.º ano 2.º Semestre (6.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 964, 0, "Prática", _
                                                          "Coletiva", 5.0, AnoLicenciatura.Terceiro, 6, 11.0)
            ' The sixth semester mirrors the fifth with each id raised by one, for example 963 to
            ' 964, 897 to 898 and 891 to 892.
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 970, 0, "Prática", _
                                                          "Coletiva", 4.0, AnoLicenciatura.Terceiro, 6, 7.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 874, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 884, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 896, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 898, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(573, 892, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 6, 2.0)
        End If

    End Sub

    ''' <summary>
    ''' Builds curriculum 574 with seven rows per semester in semesters 1 to 4 and nine rows in
    ''' semesters 5 and 6. Every semester opens with an Individual instrument row carrying 11.0.
    ''' </summary>
    Private Sub CriaInstrumentistaOrquestra()
        ' Works like the gate in CriaDirecaoOrquestra. The id 574 passed here must match the first
        ' argument of every row below, or the rows would be attached to a different curriculum.
        If (CriaCurriculoLicenciatura("Instrumentista de Orquestra",
                                      "Membros de Orquestras, Membros de Grupos de Música" _
            & " de Câmara e Professores de Instrumento em Escolas de Ensino Vocacional Artístico", 574)) Then
            ' 1.º ano 1.º Semestre 
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 320, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 1, 11.0)
            ' Ids 320 and 321 in the opening rows of semesters 1 and 2 are the only discipline ids
            ' in this curriculum that ChildRun does not create. This block totals 30: 11 + 3 + 4 +
            ' 6 + 2 + 2 + 2. Formação Auditiva passes 1.5, unlike the 2.0 used by the other
            ' Teórico/Prática rows here.
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 899, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Primeiro, 1, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 909, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Primeiro, 1, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 915, 0, "Prática", _
                                                          "Coletiva", 6.0, AnoLicenciatura.Primeiro, 1, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 921, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 1, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 885, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 1, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 929, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.5, AnoLicenciatura.Primeiro, 1, 2.0)
            ' 1.º ano 2.º Semestre 
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 321, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 2, 11.0)
            ' Each id is one above the matching semester 1 id, except the opening instrument row,
            ' which uses 321. Values repeat, so the total is again 30.
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 900, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Primeiro, 2, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 910, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Primeiro, 2, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 916, 0, "Prática", _
                                                          "Coletiva", 6.0, AnoLicenciatura.Primeiro, 2, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 922, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 2, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 886, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 2, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 930, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.5, AnoLicenciatura.Primeiro, 2, 2.0)
            ' 2.º ano 1.º Semestre (3.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 905, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 3, 11.0)
            ' From the third semester the opening row uses Instrumento III (905), a created id,
            ' with the same Prática, Individual, 1.0 and 11.0 values that 320 and 321 had.
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 901, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Segundo, 3, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 911, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Segundo, 3, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 917, 0, "Prática", _
                                                          "Coletiva", 6.0, AnoLicenciatura.Segundo, 3, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 923, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 3, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 893, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 3, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 931, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.5, AnoLicenciatura.Segundo, 3, 2.0)
            ' 2.º ano 2.º Semestre (4.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 906, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 4, 11.0)
            ' The fourth semester completes the two-year use of 893/894 and of Formação Auditiva,
            ' which ends with 932. No Formação Auditiva row follows in later semesters.
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 902, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Segundo, 4, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 912, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Segundo, 4, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 918, 0, "Prática", _
                                                          "Coletiva", 6.0, AnoLicenciatura.Segundo, 4, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 924, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 4, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 894, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 4, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 932, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.5, AnoLicenciatura.Segundo, 4, 2.0)
            ' 3.º ano 1.º Semestre (5.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 907, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Terceiro, 5, 11.0)
            ' The fifth semester has nine rows. Formação Auditiva is gone, and 933, 935 and 937
            ' each add Prática, Coletiva, 1.0 and 2.0 after the history row 895.
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 903, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 913, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 919, 0, "Prática", _
                                                          "Coletiva", 6.0, AnoLicenciatura.Terceiro, 5, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 925, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 895, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 933, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 935, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 937, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 2.0)
            ' 3.º ano 2.º Semestre (6.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 908, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Terceiro, 6, 11.0)
            ' The sixth semester mirrors the fifth, using the II parts 934, 936 and 938 and
            ' numeral VI of each running series (908, 904, 914, 920, 926).
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 904, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 914, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 920, 0, "Prática", _
                                                          "Coletiva", 6.0, AnoLicenciatura.Terceiro, 6, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 926, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 896, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 934, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 936, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(574, 938, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 2.0)
        End If

    End Sub

    ''' <summary>
    ''' Builds curriculum 575 in the same shape as 574: seven rows in semesters 1 to 4 and nine in
    ''' semesters 5 and 6. It uses Piano instead of an instrument series and Acompanhamento
    ''' Instrumental ao Piano and Leitura à 1ª Vista instead of the orchestra series. Música de
    ''' Câmara gets 2.0 and 6.0 here.
    ''' </summary>
    Private Sub CriaPianoMusicaCamaraAcompanhamento()
        ' Works like the other gates: rows are added only when creating curriculum 575 returns
        ' True, and every row below repeats 575 as its first argument.
        If (CriaCurriculoLicenciatura("Piano para Música de Câmara e Acompanhamento",
                                      "Pianistas Acompanhadores, Membros de Grupos de " _
            & "Música de Câmara e Professores em Escolas de Ensino Vocacional", 575)) Then
            ' 1.º ano 1.º Semestre 
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 939, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 1, 11.0)
            ' This block totals 30: 11 + 6 + 4 + 3 + 2 + 2 + 2. Análise Musical, the 885 history
            ' row and Formação Auditiva use the same ids and values as in curriculum 574, and only
            ' the curriculum id differs.
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 909, 0, "Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 1, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 945, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 1, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 951, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 1, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 921, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 1, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 885, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 1, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 929, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.5, AnoLicenciatura.Primeiro, 1, 2.0)
            ' 1.º ano 2.º Semestre 
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 940, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 2, 11.0)
            ' Each id is one above its semester 1 counterpart: 939 to 940, 909 to 910, 945 to 946,
            ' 951 to 952, 921 to 922, 885 to 886 and 929 to 930.
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 910, 0, "Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 2, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 946, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 2, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 952, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Primeiro, 2, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 922, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 2, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 886, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Primeiro, 2, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 930, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.5, AnoLicenciatura.Primeiro, 2, 2.0)
            ' 2.º ano 1.º Semestre (3.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 941, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 3, 11.0)
            ' The history slot switches to 893 as in the other two curricula, while the Piano,
            ' Música de Câmara, Acompanhamento and Leitura rows keep their semester 1 values.
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 911, 0, "Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 3, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 947, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 3, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 953, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 3, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 923, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 3, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 893, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 3, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 931, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.5, AnoLicenciatura.Segundo, 3, 2.0)
            ' 2.º ano 2.º Semestre (4.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 942, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 4, 11.0)
            ' This is the last semester using Formação Auditiva (932) and the four-part Leitura à
            ' 1ª Vista series (954) in this curriculum.
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 912, 0, "Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 4, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 948, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 4, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 954, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Segundo, 4, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 924, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 4, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 894, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Segundo, 4, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 932, 0, "Teórico/Prática", _
                                                          "Coletiva", 1.5, AnoLicenciatura.Segundo, 4, 2.0)
            ' 3.º ano 1.º Semestre (5.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 943, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Terceiro, 5, 11.0)
            ' The fifth semester has nine rows. Leitura à 1ª Vista continues with 955, 957
            ' replaces the 895 history row used elsewhere, and 933, 935 and 937 are added with the
            ' same values as in curriculum 574.
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 913, 0, "Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 5, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 949, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Terceiro, 5, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 955, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Terceiro, 5, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 925, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 957, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 933, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 935, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 937, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 5, 2.0)
            ' 3.º ano 2.º Semestre (6.º semestre)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 944, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Terceiro, 6, 11.0)
            ' The final semester mirrors the fifth with each id raised by one: 944, 914, 950, 956,
            ' 926, 958, 934, 936 and 938.
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 914, 0, "Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 6, 6.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 950, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Terceiro, 6, 4.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 956, 0, "Prática", _
                                                          "Individual", 1.0, AnoLicenciatura.Terceiro, 6, 3.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 926, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 958, 0, "Teórico/Prática", _
                                                          "Coletiva", 2.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 934, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 936, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 2.0)
            CriaMatrizEDistribuicaoCurricularLicenciatura(575, 938, 0, "Prática", _
                                                          "Coletiva", 1.0, AnoLicenciatura.Terceiro, 6, 2.0)
        End If
    End Sub

End Class
End Namespace
