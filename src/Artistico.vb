' Extends the database schema for music schooling. Run adds columns to existing tables, creates
' tables for student–summary links, for professor, discipline and school-year groups, and for
' transition exams, and registers instrument and ensemble disciplines. Each table step checks
' VerificaExisteTabela first and returns when the table already exists, so a repeated run leaves
' existing tables as they are. Columns go through CriaCampo, inherited from RegularHelper, which
' takes the column name first and then the table name. Run takes no school key, and the inherited
' ChildRun override is left empty here.
Namespace LorroTix
Friend Class Artistico
    Inherits LorroTix.RegularHelper
    ''' <summary>
    ''' Empty override: all of this class's work happens in the parameterless Run, not in ChildRun.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
    End Sub

    ''' <summary>
    ''' Returns an empty string, whereas the Regular_* update classes return a version number.
    ''' </summary>
    Public Overrides Function Version() As String
        Return ""
    End Function
    ''' <summary>
    ''' Steps run in a fixed order. The table from HorarioAlunosDisciplinaProfessor is created
    ''' before ProfessorSumario adds a column named after it. M_ExameTransicao is created before
    ''' M_ExameTransicaoAlunos, whose FK_ExameTransicao column points at it.
    ''' </summary>
    Public Sub Run()

        ' ColunaInstrumentoMatricula repeats this same request as the last step, so both calls
        ' target the same M_Matricula column.
        CriaCampo("FK_Instrumento", "M_Matricula", BDs.DataType.INT)
        Configuracoes()
        SumarioPresencas()
        HorarioAlunosDisciplinaProfessor()
        ProfessorSumario()
        AdicionaDisciplinas()
        ExameTransicao()
        ExameTransicaoAlunos()
        ColunaInstrumentoMatricula()
    End Sub
    ''' <summary>
    ''' Requests the same FK_Instrumento column that Run already asked for before any other step.
    ''' </summary>
    Private Sub ColunaInstrumentoMatricula()
        CriaCampo("FK_Instrumento", "M_Matricula", BDs.DataType.INT)

    End Sub
    ''' <summary>
    ''' Adds two BIT flag columns to D_Configuracao, one for a music school and one for a school
    ''' with integrated music teaching.
    ''' </summary>
    Private Sub Configuracoes()
        CriaCampo("EscolaArtisticaMusica", "D_Configuracao", BDs.DataType.BIT)
        CriaCampo("EscolaComIntegradoMusica", "D_Configuracao", BDs.DataType.BIT)
    End Sub
    Private Sub SumarioPresencas()
        ' Once the table exists this step does nothing. A column added to col later would never
        ' reach databases that already have the table, so such a change needs a CriaCampo call
        ' instead.
        If VerificaExisteTabela("P_SumarioPresencas") = True Then Exit Sub
        ' Keys are column names and values are their types. Assigning the same key twice keeps
        ' only the last type.
        Dim col As New Dictionary(Of String, BDs.DataType)

        ' Each row pairs one student (FK_Aluno) with one summary record (FK_Sumario).
        col("FK_Aluno") = BDs.DataType.INT
        col("FK_Sumario") = BDs.DataType.INT

        CriaTabela("P_SumarioPresencas", col)
    End Sub
    Private Sub HorarioAlunosDisciplinaProfessor()
        If VerificaExisteTabela("M_HorarioAlunosDisciplinaProfessor") Then Exit Sub
        ' Columns: the professor, the discipline, the school year and the students.
        Dim col As New Dictionary(Of String, BDs.DataType)
        col("FK_Professor") = BDs.DataType.INT
        col("FK_Disciplina") = BDs.DataType.INT
        col("AnoLetivo") = BDs.DataType.INT
        ' The students are kept together in one VARCHAR_255 text value, not as one row per
        ' student.
        col("alunos") = BDs.DataType.VARCHAR_255

        CriaTabela("M_HorarioAlunosDisciplinaProfessor", col)
    End Sub

    ''' <summary>
    ''' Adds school, teaching type, year and class columns to M_Matricula. Also gives
    ''' P_ProfessorSumario a column linking it to M_HorarioAlunosDisciplinaProfessor, which Run
    ''' creates one step earlier.
    ''' </summary>
    Private Sub ProfessorSumario()

        CriaCampo("FK_EscolaRegular", "M_Matricula", BDs.DataType.INT)
        CriaCampo("FK_TipoEnsino", "M_Matricula", BDs.DataType.INT)
        CriaCampo("FK_AnoRegular", "M_Matricula", BDs.DataType.INT)
        ' TurmaRegular is free text, while the three columns above it are integer keys.
        CriaCampo("TurmaRegular", "M_Matricula", BDs.DataType.VARCHAR_255)

        ' The column name ties each professor summary row to a row of
        ' M_HorarioAlunosDisciplinaProfessor.
        CriaCampo("FK_HorarioAlunosDisciplinaProfessor", "P_ProfessorSumario", BDs.DataType.INT)
    End Sub
    ''' <summary>
    ''' Maps a helper Disciplina onto CriaDisciplina, passing ID, long name, short name and sigla in
    ''' that order, plus the fixed value 1.
    ''' </summary>
    Private Sub CriaDisciplinaArtistico(discip As ArtisticoDisciplinasHelper.Disciplina)
        ' Disciplines created here get naoEditavel False, whereas AdicionaDisciplinas_old passes
        ' True for every entry.
        Dim naoEditavel As Boolean = False
        CriaDisciplina(discip.ID, discip.NomeExtenso, discip.NomeReduzido, discip.Sigla, 1, naoEditavel)
    End Sub
    Private Sub AdicionaDisciplinas()
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Acordeao)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Alaude)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Bandolim)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Bateria)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Clarinete)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Clavicordio)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Contrabaixo)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Cravo)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Fagote)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_FlautaBisel)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Flauta)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_GuitarraClassica)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_GuitarraPortuguesa)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Harpa)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Oboe)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Orgao)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Percussao)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Piano)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Saxofone)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Trombone)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Trompa)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Trompete)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Tuba)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_ViolaDaGamba)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Violeta)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Violino)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Violoncelo)
        ' The three Tecla entries cover organ, piano and harpsichord as keyboard disciplines,
        ' separate from the single-instrument entries above.
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Tecla_Orgao)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Tecla_Piano)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.Inst_Tecla_Cravo)
        ' The general ensemble class comes first, followed by its five specific forms.
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.ClassesConjunto)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.ClassesConjunto_Coro)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.ClassesConjunto_MusicaCamara)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.ClassesConjunto_CoroGregoriano)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.ClassesConjunto_Orquestra)
        CriaDisciplinaArtistico(ArtisticoDisciplinasHelper.ClassesConjunto_EstudioDeOpera)
    End Sub

    ''' <summary>
    ''' Creates 90 disciplines with literal IDs 1020 to 1109, numbered in call order with no gaps.
    ''' They are 27 instruments, 27 Instrumento I, 27 Instrumento II, three keyboard instruments and
    ''' six ensemble classes, all with naoEditavel True.
    ''' </summary>
    Private Sub AdicionaDisciplinas_old()
        Dim naoEditavel As Boolean = True


        ' In every call the short name and the sigla are the same text, apart from the ensemble
        ' block at the end.
        CriaDisciplina(1020, "Instrumento - Acordeão", "Acordeão", "Acordeão", 1, naoEditavel)
        CriaDisciplina(1021, "Instrumento - Alaúde", "Alaúde", "Alaúde", 1, naoEditavel)
        CriaDisciplina(1022, "Instrumento - Bandolim", "Bandolim", "Bandolim", 1, naoEditavel)
        CriaDisciplina(1023, "Instrumento - Bateria", "Bateria", "Bateria", 1, naoEditavel)
        CriaDisciplina(1024, "Instrumento - Clarinete", "Clarinete", "Clarinete", 1, naoEditavel)
        CriaDisciplina(1025, "Instrumento - Clavicórdio", "Clavicórdio", "Clavicórdio", 1, naoEditavel)
        CriaDisciplina(1026, "Instrumento - Contrabaixo", "Contrabaixo", "Contrabaixo", 1, naoEditavel)
        CriaDisciplina(1027, "Instrumento - Cravo", "Cravo", "Cravo", 1, naoEditavel)
        CriaDisciplina(1028, "Instrumento - Fagote", "Fagote", "Fagote", 1, naoEditavel)
        CriaDisciplina(1029, "Instrumento - Flauta de bisel", "Flauta de bisel", "Flauta de bisel", 1, naoEditavel)
        CriaDisciplina(1030, "Instrumento - Flauta", "Flauta", "Flauta", 1, naoEditavel)
        CriaDisciplina(1031, "Instrumento - Guitarra clássica", "Guitarra clássica", "Guitarra clássica", 1, naoEditavel)
        CriaDisciplina(1032, "Instrumento - Guitarra portuguesa", "Guitarra portuguesa", "Guitarra portuguesa", 1, naoEditavel)
        CriaDisciplina(1033, "Instrumento - Harpa", "Harpa", "Harpa", 1, naoEditavel)
        CriaDisciplina(1034, "Instrumento - Oboé", "Oboé", "Oboé", 1, naoEditavel)
        CriaDisciplina(1035, "Instrumento - Órgão", "Órgão", "Órgão", 1, naoEditavel)
        CriaDisciplina(1036, "Instrumento - Percussão", "Percussão", "Percussão", 1, naoEditavel)
        CriaDisciplina(1037, "Instrumento - Piano", "Piano", "Piano", 1, naoEditavel)
        CriaDisciplina(1038, "Instrumento - Saxofone", "Saxofone", "Saxofone", 1, naoEditavel)
        CriaDisciplina(1039, "Instrumento - Trombone", "Trombone", "Trombone", 1, naoEditavel)
        CriaDisciplina(1040, "Instrumento - Trompa", "Trompa", "Trompa", 1, naoEditavel)
        CriaDisciplina(1041, "Instrumento - Trompete", "Trompete", "Trompete", 1, naoEditavel)
        CriaDisciplina(1042, "Instrumento - Tuba", "Tuba", "Tuba", 1, naoEditavel)
        CriaDisciplina(1043, "Instrumento - Viola da gamba", "Viola da gamba", "Viola da gamba", 1, naoEditavel)
        CriaDisciplina(1044, "Instrumento - Violeta", "Violeta", "Violeta", 1, naoEditavel)
        CriaDisciplina(1045, "Instrumento - Violino", "Violino", "Violino", 1, naoEditavel)
        CriaDisciplina(1046, "Instrumento - Violoncelo", "Violoncelo", "Violoncelo", 1, naoEditavel)

        CriaDisciplina(1047, "Instrumento I - Alaúde", "Inst I - Alaúde", "Inst I - Alaúde", 1, naoEditavel)
        CriaDisciplina(1048, "Instrumento I - Bandolim", "Inst I - Bandolim", "Inst I - Bandolim", 1, naoEditavel)
        CriaDisciplina(1049, "Instrumento I - Bateria", "Inst I - Bateria", "Inst I - Bateria", 1, naoEditavel)
        CriaDisciplina(1050, "Instrumento I - Clarinete", "Inst I - Clarinete", "Inst I - Clarinete", 1, naoEditavel)
        CriaDisciplina(1051, "Instrumento I - Clavicórdio", "Inst I - Clavicórdio", "Inst I - Clavicórdio", 1, naoEditavel)
        CriaDisciplina(1052, "Instrumento I - Contrabaixo", "Inst I - Contrabaixo", "Inst I - Contrabaixo", 1, naoEditavel)
        CriaDisciplina(1053, "Instrumento I - Cravo", "Inst I - Cravo", "Inst I - Cravo", 1, naoEditavel)
        CriaDisciplina(1054, "Instrumento I - Fagote", "Inst I - Fagote", "Inst I - Fagote", 1, naoEditavel)
        CriaDisciplina(1055, "Instrumento I - Flauta de bisel", "Inst I - Flauta de bisel", "Inst I - Flauta de bisel", 1, naoEditavel)
        CriaDisciplina(1056, "Instrumento I - Flauta", "Inst I - Flauta", "Inst I - Flauta", 1, naoEditavel)
        CriaDisciplina(1057, "Instrumento I - Guitarra clássica", "Inst I - Guitarra clássica", "Inst I - Guitarra clássica", 1, naoEditavel)
        ' Short name and sigla are held to 26 characters here: 'Inst I - Guitarra portugue' is cut
        ' from the long name's ending.
        CriaDisciplina(1058, "Instrumento I - Guitarra portuguesa", "Inst I - Guitarra portugue", "Inst I - Guitarra portugue", 1, naoEditavel)
        CriaDisciplina(1059, "Instrumento I - Harpa", "Inst I - Harpa", "Inst I - Harpa", 1, naoEditavel)
        CriaDisciplina(1060, "Instrumento I - Oboé", "Inst I - Oboé", "Inst I - Oboé", 1, naoEditavel)
        CriaDisciplina(1061, "Instrumento I - Órgão", "Inst I - Órgão", "Inst I - Órgão", 1, naoEditavel)
        CriaDisciplina(1062, "Instrumento I - Percussão", "Inst I - Percussão", "Inst I - Percussão", 1, naoEditavel)
        CriaDisciplina(1063, "Instrumento I - Piano", "Inst I - Piano", "Inst I - Piano", 1, naoEditavel)
        CriaDisciplina(1064, "Instrumento I - Saxofone", "Inst I - Saxofone", "Inst I - Saxofone", 1, naoEditavel)
        CriaDisciplina(1065, "Instrumento I - Trombone", "Inst I - Trombone", "Inst I - Trombone", 1, naoEditavel)
        CriaDisciplina(1066, "Instrumento I - Trompa", "Inst I - Trompa", "Inst I - Trompa", 1, naoEditavel)
        CriaDisciplina(1067, "Instrumento I - Trompete", "Inst I - Trompete", "Inst I - Trompete", 1, naoEditavel)
        CriaDisciplina(1068, "Instrumento I - Tuba", "Inst I - Tuba", "Inst I - Tuba", 1, naoEditavel)
        CriaDisciplina(1069, "Instrumento I - Viola da gamba", "Inst I - Viola da gamba", "Inst I - Viola da gamba", 1, naoEditavel)
        CriaDisciplina(1070, "Instrumento I - Violeta", "Inst I - Violeta", "Inst I - Violeta", 1, naoEditavel)
        CriaDisciplina(1071, "Instrumento I - Violino", "Inst I - Violino", "Inst I - Violino", 1, naoEditavel)
        CriaDisciplina(1072, "Instrumento I - Violoncelo", "Inst I - Violoncelo", "Inst I - Violoncelo", 1, naoEditavel)
        CriaDisciplina(1073, "Instrumento I - Acordeão", "Inst I - Acordeão", "Inst I - Acordeão", 1, naoEditavel)

        ' The Instrumento II group starts again with Acordeão at 1074 and then follows the order
        ' of the first group, ending at 1100.
        CriaDisciplina(1074, "Instrumento II - Acordeão", "Inst II - Acordeão", "Inst II - Acordeão", 1, naoEditavel)
        CriaDisciplina(1075, "Instrumento II - Alaúde", "Inst II - Alaúde", "Inst II - Alaúde", 1, naoEditavel)
        CriaDisciplina(1076, "Instrumento II - Bandolim", "Inst II - Bandolim", "Inst II - Bandolim", 1, naoEditavel)
        CriaDisciplina(1077, "Instrumento II - Bateria", "Inst II - Bateria", "Inst II - Bateria", 1, naoEditavel)
        CriaDisciplina(1078, "Instrumento II - Clarinete", "Inst II - Clarinete", "Inst II - Clarinete", 1, naoEditavel)
        CriaDisciplina(1079, "Instrumento II - Clavicórdio", "Inst II - Clavicórdio", "Inst II - Clavicórdio", 1, naoEditavel)
        CriaDisciplina(1080, "Instrumento II - Contrabaixo", "Inst II - Contrabaixo", "Inst II - Contrabaixo", 1, naoEditavel)
        CriaDisciplina(1081, "Instrumento II - Cravo", "Inst II - Cravo", "Inst II - Cravo", 1, naoEditavel)
        CriaDisciplina(1082, "Instrumento II - Fagote", "Inst II - Fagote", "Inst II - Fagote", 1, naoEditavel)
        CriaDisciplina(1083, "Instrumento II - Flauta de bisel", "Inst II - Flauta de bisel", "Inst II - Flauta de bisel", 1, naoEditavel)
        CriaDisciplina(1084, "Instrumento II - Flauta", "Inst II - Flauta", "Inst II - Flauta", 1, naoEditavel)
        ' The same 26-character cut applies: 'Inst II - Guitarra clássic' and, on the next line,
        ' 'Inst II - Guitarra portugu'.
        CriaDisciplina(1085, "Instrumento II - Guitarra clássica", "Inst II - Guitarra clássic", "Inst II - Guitarra clássic", 1, naoEditavel)
        CriaDisciplina(1086, "Instrumento II - Guitarra portuguesa", "Inst II - Guitarra portugu", "Inst II - Guitarra portugu", 1, naoEditavel)
        CriaDisciplina(1087, "Instrumento II - Harpa", "Inst II - Harpa", "Inst II - Harpa", 1, naoEditavel)
        CriaDisciplina(1088, "Instrumento II - Oboé", "Inst II - Oboé", "Inst II - Oboé", 1, naoEditavel)
        CriaDisciplina(1089, "Instrumento II - Órgão", "Inst II - Órgão", "Inst II - Órgão", 1, naoEditavel)
        CriaDisciplina(1090, "Instrumento II - Percussão", "Inst II - Percussão", "Inst II - Percussão", 1, naoEditavel)
        CriaDisciplina(1091, "Instrumento II - Piano", "Inst II - Piano", "Inst II - Piano", 1, naoEditavel)
        CriaDisciplina(1092, "Instrumento II - Saxofone", "Inst II - Saxofone", "Inst II - Saxofone", 1, naoEditavel)
        CriaDisciplina(1093, "Instrumento II - Trombone", "Inst II - Trombone", "Inst II - Trombone", 1, naoEditavel)
        CriaDisciplina(1094, "Instrumento II - Trompa", "Inst II - Trompa", "Inst II - Trompa", 1, naoEditavel)
        CriaDisciplina(1095, "Instrumento II - Trompete", "Inst II - Trompete", "Inst II - Trompete", 1, naoEditavel)
        CriaDisciplina(1096, "Instrumento II - Tuba", "Inst II - Tuba", "Inst II - Tuba", 1, naoEditavel)
        CriaDisciplina(1097, "Instrumento II - Viola da gamba", "Inst II - Viola da gamba", "Inst II - Viola da gamba", 1, naoEditavel)
        CriaDisciplina(1098, "Instrumento II - Violeta", "Inst II - Violeta", "Inst II - Violeta", 1, naoEditavel)
        CriaDisciplina(1099, "Instrumento II - Violino", "Inst II - Violino", "Inst II - Violino", 1, naoEditavel)
        CriaDisciplina(1100, "Instrumento II - Violoncelo", "Inst II - Violoncelo", "Inst II - Violoncelo", 1, naoEditavel)

        ' The keyboard entries take IDs 1101 to 1103, right after the last Instrumento II entry.
        CriaDisciplina(1101, "Instrumento de tecla - Órgão", "Inst de tecla - Órgão", "Inst de tecla - Órgão", 1, naoEditavel)
        CriaDisciplina(1102, "Instrumento de tecla - Piano", "Inst de tecla - Piano", "Inst de tecla - Piano", 1, naoEditavel)
        CriaDisciplina(1103, "Instrumento de tecla - Cravo", "Inst de tecla - Cravo", "Inst de tecla - Cravo", 1, naoEditavel)

        ' The fourth argument is the sigla: 1104 uses 'CC' and 1109 'CCEO'. Entry 1105 puts the
        ' 'CC - ' prefix in the short name, while 1106 to 1108 put it in the sigla.
        CriaDisciplina(1104, "Classes de Conjunto", "Classes de Conjunto", "CC", 1, naoEditavel)
        CriaDisciplina(1105, "Classes de Conjunto - Coro", "CC - Coro", "Coro", 1, naoEditavel)
        CriaDisciplina(1106, "Classes de Conjunto - Música de Câmara", "Música de Câmara", "CC - Música de Câmara", 1, naoEditavel)
        CriaDisciplina(1107, "Classes de Conjunto - Coro Gregoriano", "Coro Gregoriano", "CC - Coro Gregoriano", 1, naoEditavel)
        CriaDisciplina(1108, "Classes de Conjunto - Orquestra", "Orquestra", "CC - Orquestra", 1, naoEditavel)
        CriaDisciplina(1109, "Classes de Conjunto - Estúdio de Ópera", "Estúdio de Ópera", "CCEO", 1, naoEditavel)

    End Sub

    ''' <summary>
    ''' Each row holds a discipline, a grau, a date, a time, a room and a school year for one
    ''' transition exam session.
    ''' </summary>
    Private Sub ExameTransicao()
        If VerificaExisteTabela("M_ExameTransicao") = True Then Exit Sub

        Dim col As New Dictionary(Of String, BDs.DataType)

        col("FK_Disciplina") = BDs.DataType.INT
        col("grau") = BDs.DataType.INT
        ' dia is a DATETIME, while hora is a separate VARCHAR_10 text column, so the time of day
        ' is stored apart from dia.
        col("dia") = BDs.DataType.DATETIME
        col("hora") = BDs.DataType.VARCHAR_10
        col("sala") = BDs.DataType.VARCHAR_255
        col("anoLetivo") = BDs.DataType.INT

        CriaTabela("M_ExameTransicao", col)
    End Sub

    ''' <summary>
    ''' Per-student results for the sessions in M_ExameTransicao. Run creates this table only after
    ''' that one.
    ''' </summary>
    Private Sub ExameTransicaoAlunos()
        If VerificaExisteTabela("M_ExameTransicaoAlunos") = True Then Exit Sub

        Dim col As New Dictionary(Of String, BDs.DataType)

        col("FK_ExameTransicao") = BDs.DataType.INT
        col("FK_Aluno") = BDs.DataType.INT
        ' Nota is an INT column, so a grade holds whole numbers only.
        col("Nota") = BDs.DataType.INT
        ' Each result also refers to the enrolment (FK_Matricula) and to the enrolment line
        ' (FK_LinhaMatricula).
        col("FK_LinhaMatricula") = BDs.DataType.INT
        col("FK_Matricula") = BDs.DataType.INT
        ' nLancada is a BIT flag kept with each result.
        col("nLancada") = BDs.DataType.BIT

        CriaTabela("M_ExameTransicaoAlunos", col)
    End Sub
End Class
End Namespace
