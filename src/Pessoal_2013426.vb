' Seeds the personnel database with fixed salary scales and then brings existing step salaries up
' to new values, logging each change. After the shared Run entry point, ChildRun stops if the
' Versao table already holds this update's version. Otherwise it makes five data-layer calls with
' codes 10010 to 10050, then runs CriaCategorias and AtualizaCategorias in that order.
' CriaCategorias fills one reusable tuple list per category and hands it to
' CriaCategoriaProfissional, which creates the category, its salary group and its steps only where
' each is missing. AtualizaCategorias calls UpdateValoresTabelaEscaloesAngola once per category
' and step; that method writes a D_LOG row before each salary update. The only state the methods
' share is _LogVersao, and the existence checks plus the salary-difference filter make a repeated
' run mostly change nothing.
Imports InovarMais

Namespace LorroTix
''' <summary>
''' Database update unit for the personnel database, plugged in through IUpdateBD. It inherits the
''' run scaffolding from PessoalHelper and supplies its own work in the ChildRun override.
''' </summary>
Friend Class Pessoal_2013426
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Audit tag written into CreatedBy and ModifiedBy of every Escaloes row inserted here and of
    ''' every D_LOG row written by the salary updater.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.426"

    ''' <summary>
    ''' Tells the update framework which database this unit targets; every query in the class also
    ''' goes to the personnel database.
    ''' </summary>
    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.pessoal
        End Get
    End Property

    ''' <summary>
    ''' Returns a fixed constant timestamp rather than the current time, so every run reports the
    ''' same creation moment for this unit.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 19, 10, 55, 0)
        End Get
    End Property

    ''' <summary>
    ''' This string is the value ChildRun looks up in Versao.Ver; changing it changes which version
    ''' row counts as 'already applied'.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.426"
    End Function

    ''' <summary>
    ''' The interface entry point passes the school key unchanged to the inherited MotherRun; the
    ''' update's own work is in the ChildRun override.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Order matters: the link records come first, then category creation, then the salary updates.
    ''' pkEscola is accepted but not used in this body.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' GROUP BY PK_Versao returns each matching key once, so the check only needs to know
        ' whether the count is above zero.
        Dim Sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        ' The version is sent as a parameter, so the match on Ver is an exact string comparison
        ' against "2013.426".
        Dim dt As DataTable = Core.SQL.Q(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("Version", Me.Version))
        ' Any existing version row skips the whole update, including the link records, the
        ' categories and the salary changes.
        If dt.Rows.Count > 0 Then Exit Sub

        'Criar novos vinculos no Pessoal para mapeamento com MISI
        'Docentes do quadro e contratados            DQC    MISI-1010
        DALPESSOAL.ActualizacoesMISI.CriaNovoVinculoSemCodMisi(10010, "Docentes do quadro e contratados", "DQC", "Docentes do quadro e contratados", "")
        'Docentes do quadro residual (BTE1)      BTE1    MISI-1020
        DALPESSOAL.ActualizacoesMISI.CriaNovoVinculoSemCodMisi(10020, "Docentes do quadro residual (BTE1)", "BTE1", "Docentes do quadro residual (BTE1)", "")
        'Docentes do quadro residual (BTE2)      BTE2    MISI-1030
        DALPESSOAL.ActualizacoesMISI.CriaNovoVinculoSemCodMisi(10030, "Docentes do quadro residual (BTE2)", "BTE2", "Docentes do quadro residual (BTE2)", "")
        'Docente contratação local                DCL      MISI-1040
        DALPESSOAL.ActualizacoesMISI.CriaNovoVinculoSemCodMisi(10040, "Docente contratação local", "DCL", "Docente contratação local", "")
        'Pessoal não docente                            PND      MISI-1050
        DALPESSOAL.ActualizacoesMISI.CriaNovoVinculoSemCodMisi(10050, "Pessoal não docente", "PND", "Pessoal não docente", "")


        'Criar categorias
        CriaCategorias()

        'Actualizações de vencimentos
        AtualizaCategorias()


        'Fim
    End Sub

    ''' <summary>
    ''' Builds the step list for each category and creates it. The list holds (Indice, step label,
    ''' Anos, salary); Anos is 0 in every entry here, and each call passes Docente = 1.
    ''' </summary>
    Private Sub CriaCategorias()

        ' A single list is reused for every category. It must be cleared before each category is
        ' filled, because CriaCategoriaProfissional reads the list only during the call and keeps
        ' no copy.
        Dim lescaloes As New List(Of Tuple(Of Integer, String, Integer, Double))

        'Tab BTE1 A


        ' Limpar a lista :: Ensino Geral

        lescaloes.Clear()

        'Docentes geral    PROFESSOR BTE1 A    A   Professor Nível A
        lescaloes.Add(Tuple.Create(1, "A1", 0, 3048.93))
        ' Item1 is the step's position in the scale and is stored as Indice; the label in Item2 is
        ' stored separately, so the position is never parsed out of the label.
        lescaloes.Add(Tuple.Create(2, "A2", 0, 2402.16))
        lescaloes.Add(Tuple.Create(3, "A3", 0, 2054.41))
        lescaloes.Add(Tuple.Create(4, "A4", 0, 1932.83))
        lescaloes.Add(Tuple.Create(5, "A5", 0, 1867.69))
        lescaloes.Add(Tuple.Create(6, "A6", 0, 1718.46))
        lescaloes.Add(Tuple.Create(7, "A7", 0, 1481.82))
        lescaloes.Add(Tuple.Create(8, "A8", 0, 1367.29))
        lescaloes.Add(Tuple.Create(9, "A9", 0, 1104.0))
        ' The CodME argument is always negative here: -10 * 931 gives -9310, and each later
        ' category adds another -10. Negative codes are what the salary updater selects with CodME
        ' < 0. The base salary of 1104 goes to the group row and equals the last step value, A9.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 A", "BTE1A", "Professor Nível A", 1104, lescaloes, -10 * 931)

        'Docentes geral    PROFESSOR BTE1 B    B   Professor Nível B
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "B1", 0, 2506.64))
        lescaloes.Add(Tuple.Create(2, "B2", 0, 2307.02))
        lescaloes.Add(Tuple.Create(3, "B3", 0, 2054.41))
        lescaloes.Add(Tuple.Create(4, "B4", 0, 1867.69))
        lescaloes.Add(Tuple.Create(5, "B5", 0, 1718.46))
        lescaloes.Add(Tuple.Create(6, "B6", 0, 1481.82))
        lescaloes.Add(Tuple.Create(7, "B7", 0, 1367.29))
        lescaloes.Add(Tuple.Create(8, "B8", 0, 1104.0))
        ' For B, the base of 1104 equals step B8, the last of its eight steps.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 B", "BTE1B", "Professor Nível B", 1104, lescaloes, -10 * 932)


        'Docentes geral    PROFESSOR BTE1 C    C   Professor Nível C
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "C1", 0, 1741.77))
        lescaloes.Add(Tuple.Create(2, "C2", 0, 1487.21))
        lescaloes.Add(Tuple.Create(3, "C3", 0, 1395.52))
        lescaloes.Add(Tuple.Create(4, "C4", 0, 1355.9))
        lescaloes.Add(Tuple.Create(5, "C5", 0, 1214.76))
        lescaloes.Add(Tuple.Create(6, "C6", 0, 1200.65))
        lescaloes.Add(Tuple.Create(7, "C7", 0, 1161.55))
        lescaloes.Add(Tuple.Create(8, "C8", 0, 1143.67))
        ' Labels such as "C8.1" and "C8.2" are plain strings. They take their own Indice positions
        ' 9 and 10, so C9 becomes Indice 11 even though its label number is 9.
        lescaloes.Add(Tuple.Create(9, "C8.1", 0, 1001.44))
        lescaloes.Add(Tuple.Create(10, "C8.2", 0, 838.92))
        lescaloes.Add(Tuple.Create(11, "C9", 0, 1087.22))
        ' For C, the base salary of 1087.22 matches the last entry in the list, C9, which is not
        ' the smallest value in the list; the base is stored as given and not computed from the
        ' steps.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 C", "BTE1C", "Professor Nível C", 1087.22, lescaloes, -10 * 933)

        'Docentes geral    PROFESSOR BTE1 D    D   Professor Nível D
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "D1", 0, 3048.93))
        lescaloes.Add(Tuple.Create(2, "D2", 0, 2402.16))
        lescaloes.Add(Tuple.Create(3, "D3", 0, 2054.42))
        lescaloes.Add(Tuple.Create(4, "D4", 0, 1792.79))
        lescaloes.Add(Tuple.Create(5, "D5", 0, 1740.15))
        lescaloes.Add(Tuple.Create(6, "D6", 0, 1600.12))
        lescaloes.Add(Tuple.Create(7, "D7", 0, 1429.7))
        lescaloes.Add(Tuple.Create(8, "D8", 0, 1286.95))
        lescaloes.Add(Tuple.Create(9, "D9", 0, 1104.0))
        ' For D, the sequence of labels is D1 to D9 with Indice 1 to 9, so label and position
        ' coincide.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 D", "BTE1D", "Professor Nível D", 1104, lescaloes, -10 * 934)

        'Docentes geral    PROFESSOR BTE1 E    E   Professor Nível E
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "E1", 0, 2507.67))
        lescaloes.Add(Tuple.Create(2, "E2", 0, 1895.2))
        lescaloes.Add(Tuple.Create(3, "E3", 0, 1773.82))
        lescaloes.Add(Tuple.Create(4, "E4", 0, 1613.7))
        lescaloes.Add(Tuple.Create(5, "E5", 0, 1456.83))
        lescaloes.Add(Tuple.Create(6, "E6", 0, 1353.18))
        lescaloes.Add(Tuple.Create(7, "E7", 0, 1104.05))
        lescaloes.Add(Tuple.Create(8, "E8", 0, 1094.0))
        lescaloes.Add(Tuple.Create(9, "E9", 0, 1084.0))
        ' For E, the base of 1084 is the value of E9, the final step.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 E", "BTE1E", "Professor Nível E", 1084, lescaloes, -10 * 935)

        'Docentes geral    PROFESSOR BTE1 F    F   Professor Nível F
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "F1", 0, 1214.24))
        lescaloes.Add(Tuple.Create(2, "F2", 0, 1156.69))
        lescaloes.Add(Tuple.Create(3, "F3", 0, 1142.57))
        lescaloes.Add(Tuple.Create(4, "F4", 0, 1085.6))
        lescaloes.Add(Tuple.Create(5, "F5", 0, 962.91))
        lescaloes.Add(Tuple.Create(6, "F6", 0, 869.55))
        lescaloes.Add(Tuple.Create(7, "F7", 0, 767.52))
        lescaloes.Add(Tuple.Create(8, "F8", 0, 722.98))
        lescaloes.Add(Tuple.Create(9, "F9", 0, 697.47))
        lescaloes.Add(Tuple.Create(10, "F10", 0, 634.54))
        ' For F, ten steps are created, the most in the BTE1 tables apart from C, H and K.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 F", "BTE1F", "Professor Nível F", 634.54, lescaloes, -10 * 936)

        'Docentes geral    PROFESSOR BTE1 G    G   Professor Nível G
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "G1", 0, 1972.45))
        lescaloes.Add(Tuple.Create(2, "G2", 0, 1869.89))
        lescaloes.Add(Tuple.Create(3, "G3", 0, 1857.92))
        lescaloes.Add(Tuple.Create(4, "G4", 0, 1458.46))
        lescaloes.Add(Tuple.Create(5, "G5", 0, 1354.22))
        lescaloes.Add(Tuple.Create(6, "G6", 0, 1183.47))
        lescaloes.Add(Tuple.Create(7, "G7", 0, 1013.52))
        lescaloes.Add(Tuple.Create(8, "G8", 0, 845.63))
        ' For G, the base of 845.63 is the value of its last step, G8.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 G", "BTE1G", "Professor Nível G", 845.63, lescaloes, -10 * 937)

        'Docentes geral    PROFESSOR BTE1 H    H   Professor Nível H
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "H1", 0, 1476.91))
        lescaloes.Add(Tuple.Create(2, "H2", 0, 1431.33))
        lescaloes.Add(Tuple.Create(3, "H3", 0, 1395.52))
        lescaloes.Add(Tuple.Create(4, "H4", 0, 1232.69))
        lescaloes.Add(Tuple.Create(5, "H5", 0, 1214.76))
        lescaloes.Add(Tuple.Create(6, "H6", 0, 1200.65))
        lescaloes.Add(Tuple.Create(7, "H7", 0, 1161.55))
        lescaloes.Add(Tuple.Create(8, "H8", 0, 1168.6))
        lescaloes.Add(Tuple.Create(9, "H8.1", 0, 1149.63))
        lescaloes.Add(Tuple.Create(10, "H8.2", 0, 1007.34))
        ' H has three sub-steps, H8.1 to H8.3, which push H9 and H10 to Indice 12 and 13. The list
        ' holds 13 entries in total.
        lescaloes.Add(Tuple.Create(11, "H8.3", 0, 843.57))
        lescaloes.Add(Tuple.Create(12, "H9", 0, 969.23))
        lescaloes.Add(Tuple.Create(13, "H10", 0, 831.21))
        ' The code for H is -10 * 938 = -9380; the base equals H10, the last entry.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 H", "BTE1H", "Professor Nível H", 831.21, lescaloes, -10 * 938)

        'Docentes geral    PROFESSOR BTE1 J    J   Professor Nível J
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "J1", 0, 1588.72))
        lescaloes.Add(Tuple.Create(2, "J2", 0, 1486.16))
        lescaloes.Add(Tuple.Create(3, "J3", 0, 1395.52))
        lescaloes.Add(Tuple.Create(4, "J4", 0, 1214.76))
        lescaloes.Add(Tuple.Create(5, "J5", 0, 771.8))
        ' J has only five steps, so its group gets five Escaloes rows.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 J", "BTE1J", "Professor Nível J", 771.8, lescaloes, -10 * 939)

        'Docentes geral    PROFESSOR BTE1 K    K   Professor Nível K
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "K1", 0, 1637.59))
        lescaloes.Add(Tuple.Create(2, "K2", 0, 1489.92))
        lescaloes.Add(Tuple.Create(3, "K3", 0, 1395.52))
        lescaloes.Add(Tuple.Create(4, "K4", 0, 1214.76))
        lescaloes.Add(Tuple.Create(5, "K5", 0, 1200.65))
        lescaloes.Add(Tuple.Create(6, "K6", 0, 1161.55))
        lescaloes.Add(Tuple.Create(7, "K7", 0, 1143.67))
        lescaloes.Add(Tuple.Create(8, "K8", 0, 1087.22))
        lescaloes.Add(Tuple.Create(9, "K9", 0, 964.01))
        lescaloes.Add(Tuple.Create(10, "K10", 0, 843.52))
        lescaloes.Add(Tuple.Create(11, "K11", 0, 821.25))
        lescaloes.Add(Tuple.Create(12, "K12", 0, 768.04))
        ' K in BTE1 has twelve steps; the base is taken from K12.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 K", "BTE1K", "Professor Nível K", 768.04, lescaloes, -10 * 940)

        'Docentes geral    PROFESSOR BTE1 L    L   Professor Nível L
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "L1", 0, 2022.42))
        lescaloes.Add(Tuple.Create(2, "L2", 0, 1847.1))
        lescaloes.Add(Tuple.Create(3, "L3", 0, 1723.89))
        lescaloes.Add(Tuple.Create(4, "L4", 0, 1661.48))
        lescaloes.Add(Tuple.Create(5, "L5", 0, 1600.11))
        lescaloes.Add(Tuple.Create(6, "L6", 0, 1477.48))
        lescaloes.Add(Tuple.Create(7, "L7", 0, 1354.22))
        lescaloes.Add(Tuple.Create(8, "L8", 0, 1104.0))
        ' For L, the base of 1104 matches L8, the last step.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 L", "BTE1L", "Professor Nível L", 1104, lescaloes, -10 * 941)

        'Docentes geral    PROFESSOR BTE1 M    M   Professor Nível M
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "M1", 0, 1647.89))
        lescaloes.Add(Tuple.Create(2, "M2", 0, 1477.48))
        lescaloes.Add(Tuple.Create(3, "M3", 0, 1330.39))
        lescaloes.Add(Tuple.Create(4, "M4", 0, 1255.48))
        lescaloes.Add(Tuple.Create(5, "M5", 0, 1214.24))
        lescaloes.Add(Tuple.Create(6, "M6", 0, 1124.06))
        lescaloes.Add(Tuple.Create(7, "M7", 0, 1028.57))
        lescaloes.Add(Tuple.Create(8, "M8", 0, 976.45))
        ' The code for M is -10 * 942 = -9420; it is the last BTE1 category before the BTE2
        ' tables.
        CriaCategoriaProfissional(1, "PROFESSOR BTE1 M", "BTE1M", "Professor Nível M", 976.45, lescaloes, -10 * 942)

        'Docentes geral    PROFESSOR BTE2 A    A   Professor Nível A
        lescaloes.Clear()
        ' BTE2 A starts its labels at A0, so A0 is Indice 1 and A8 is Indice 9. Its labels overlap
        ' those of BTE1 A, but the Sigla BTE2A and code -9430 differ, so the existence check
        ' treats it as a separate category.
        lescaloes.Add(Tuple.Create(1, "A0", 0, 3155.0))
        lescaloes.Add(Tuple.Create(2, "A1", 0, 2750.0))
        lescaloes.Add(Tuple.Create(3, "A2", 0, 2547.0))
        lescaloes.Add(Tuple.Create(4, "A3", 0, 2248.0))
        lescaloes.Add(Tuple.Create(5, "A4", 0, 2104.5))
        lescaloes.Add(Tuple.Create(6, "A5", 0, 1915.0))
        lescaloes.Add(Tuple.Create(7, "A6", 0, 1663.0))
        lescaloes.Add(Tuple.Create(8, "A7", 0, 1552.5))
        lescaloes.Add(Tuple.Create(9, "A8", 0, 1375.0))
        ' The base of 1375.0 equals A8, the final BTE2 A step.
        CriaCategoriaProfissional(1, "PROFESSOR BTE2 A", "BTE2A", "Professor Nível A", 1375.0, lescaloes, -10 * 943)

        'Docentes geral    PROFESSOR BTE2 B    B   Professor Nível B
        lescaloes.Clear()
        lescaloes.Add(Tuple.Create(1, "B1", 0, 3155.0))
        lescaloes.Add(Tuple.Create(2, "B2", 0, 2750.0))
        lescaloes.Add(Tuple.Create(3, "B3", 0, 2547.0))
        lescaloes.Add(Tuple.Create(4, "B4", 0, 2248.0))
        lescaloes.Add(Tuple.Create(5, "B5", 0, 2104.5))
        ' BTE2 B holds only five steps, and its first five values equal A0 to A4 of BTE2 A. The
        ' base of 2104.5 is taken from B5.
        CriaCategoriaProfissional(1, "PROFESSOR BTE2 B", "BTE2B", "Professor Nível B", 2104.5, lescaloes, -10 * 944)

        'Docentes geral    PROFESSOR BTE2 K    K   Professor Nível K
        lescaloes.Clear()
        ' BTE2 K reuses the letter K from BTE1 K; the pair (code -9450, Sigla BTE2K) keeps the two
        ' categories apart.
        lescaloes.Add(Tuple.Create(1, "K1", 0, 2066.5))
        lescaloes.Add(Tuple.Create(2, "K2", 0, 1764.5))
        lescaloes.Add(Tuple.Create(3, "K3", 0, 1611.0))
        lescaloes.Add(Tuple.Create(4, "K4", 0, 1515.5))
        lescaloes.Add(Tuple.Create(5, "K5", 0, 1330.5))
        lescaloes.Add(Tuple.Create(6, "K6", 0, 1261.0))
        lescaloes.Add(Tuple.Create(7, "K7", 0, 1204.0))
        lescaloes.Add(Tuple.Create(8, "K8", 0, 1114.0))
        ' The base of 1114.0 equals K8, the last step of this table.
        CriaCategoriaProfissional(1, "PROFESSOR BTE2 K", "BTE2K", "Professor Nível K", 1114.0, lescaloes, -10 * 945)

        'Docentes geral    PROFESSOR BTE2 P    P   Professor Nível P
        lescaloes.Clear()
        ' The P values fall steadily from 1340.5 to 1040.0, and the base takes the lowest of them.
        lescaloes.Add(Tuple.Create(1, "P1", 0, 1340.5))
        lescaloes.Add(Tuple.Create(2, "P2", 0, 1298.5))
        lescaloes.Add(Tuple.Create(3, "P3", 0, 1247.5))
        lescaloes.Add(Tuple.Create(4, "P4", 0, 1195.5))
        lescaloes.Add(Tuple.Create(5, "P5", 0, 1152.5))
        lescaloes.Add(Tuple.Create(6, "P6", 0, 1101.0))
        lescaloes.Add(Tuple.Create(7, "P7", 0, 1071.0))
        lescaloes.Add(Tuple.Create(8, "P8", 0, 1040.0))
        ' The last category created, with code -10 * 946 = -9460.
        CriaCategoriaProfissional(1, "PROFESSOR BTE2 P", "BTE2P", "Professor Nível P", 1040.0, lescaloes, -10 * 946)

        'Fim
    End Sub

    ''' <summary>
    ''' Creates a category, then its single salary group, then its steps, each only if missing, and
    ''' reads back the generated key after each insert. A category that already exists makes the
    ''' method return at once, so its group and steps are left as they are.
    ''' </summary>
    Private Sub CriaCategoriaProfissional(Docente As Integer, Grupo As String, SiglaCateg As String, NomeCategoria As String, VencimentoBase As Double,
                                          LEscaloes As List(Of Tuple(Of Integer, String, Integer, Double)),
                                          CodME As Integer)
        'Actualiza categoria profissional
        Dim Sql As String = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (CodME = @Codme) AND (Sigla = @Sigla) GROUP BY PK_CategoriaProfissional "
        ' The category is identified by the pair (CodME, Sigla), not by name; two categories with
        ' the same name but different codes are both created.
        Dim dt As DataTable = Core.SQL.Q(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("Codme", CodME), Core.SQL.Parameter("Sigla", SiglaCateg))

        ' An existing category ends the method here, so a category whose group or steps are
        ' missing is not completed by a later run.
        If dt.Rows.Count > 0 Then Exit Sub

        ' Only the Sigla, name, Docente flag and code are stored; the Grupo text and base salary
        ' go to GrupoEscalao further down.
        Sql = "INSERT INTO CategoriaProfissional (SIGLA, CATEGORIA, Docente, CodME) VALUES (@Sigla, @Categoria, @Docente, @Codme)"
        ' The same parameter names are reused across statements; each call builds its own
        ' parameter set.
        Core.SQL.X(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("Sigla", SiglaCateg), Core.SQL.Parameter("Categoria", NomeCategoria), Core.SQL.Parameter("Docente", Docente), Core.SQL.Parameter("Codme", CodME))

        'Cria grupo de vencimento
        If Grupo = "" Then Exit Sub

        ' Runs after the empty-Grupo exit above: a category with no group text gets no group and
        ' no steps. The category is read back with the same (CodME, Sigla) key to fetch the
        ' identity just assigned.
        Sql = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (CodME = @Codme) AND (Sigla = @Sigla) GROUP BY PK_CategoriaProfissional "
        dt = Core.SQL.Q(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("Codme", CodME), Core.SQL.Parameter("Sigla", SiglaCateg))
        If dt.Rows.Count = 0 Then Exit Sub
        ' The 0 fallback covers a missing or unreadable key column, and the next line treats 0 as
        ' 'no category'.
        Dim IDCategoria As Integer = Core.Extensions.Data.DataRows.Try(dt.Rows(0), "PK_CategoriaProfissional", 0)

        ' Zero is never a usable key here, so nothing is linked to it.
        If IDCategoria = 0 Then Exit Sub

        ' A category is expected to have at most one salary group; any existing group stops the
        ' method.
        Sql = "SELECT PK_GrupoEscalao FROM GrupoEscalao WHERE (IDCategoria = @Idcategoria) GROUP BY PK_GrupoEscalao"
        dt = Core.SQL.Q(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("Idcategoria", IDCategoria))
        ' If a group already exists for this category, its steps are not checked or added.
        If dt.Rows.Count > 0 Then Exit Sub

        ' IDGrupo is written as a constant 0 and Observacoes as an empty string; only the Pessoal
        ' flag, group text, base salary and category key vary.
        Sql = "INSERT INTO GrupoEscalao (Pessoal, Grupo, Vencimento, IDGrupo, IDCategoria, Observacoes) VALUES (@Pessoal, @Grupo, @Vencimento, 0, @Idcategoria, '') "
        ' Pessoal becomes "D" when Docente = 1 and "ND" otherwise. Every call in this file passes
        ' 1, so all groups created here are flagged "D".
        Core.SQL.X(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("Pessoal", If(Docente = 1, "D", "ND")), Core.SQL.Parameter("Grupo", Grupo), Core.SQL.Parameter("Vencimento", VencimentoBase), Core.SQL.Parameter("Idcategoria", IDCategoria))

        ' The group is looked up by category key, so it finds the row just inserted, or the first
        ' existing one if several share the key.
        Sql = "SELECT PK_GrupoEscalao FROM GrupoEscalao WHERE (IDCategoria = @Idcategoria) GROUP BY PK_GrupoEscalao"
        dt = Core.SQL.Q(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("Idcategoria", IDCategoria))
        If dt.Rows.Count = 0 Then Exit Sub
        ' Like the category key above, 0 is the fallback meaning 'not found'.
        Dim IDGrupo As Integer = Core.Extensions.Data.DataRows.Try(dt.Rows(0), "PK_GrupoEscalao", 0)

        ' Without a group key the steps would have no parent, so the method stops.
        If IDGrupo = 0 Then Exit Sub

        'Cria escalões
        Sql = "SELECT PK_Escaloes FROM Escaloes WHERE (IDGrupoEscalao = @IDGrupo) GROUP BY PK_Escaloes"
        ' If the group already has any step, nothing is inserted; the list is never merged row by
        ' row with existing steps.
        dt = Core.SQL.Q(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("IDGrupo", IDGrupo))
        ' For a fresh group this count is 0, and all list entries are inserted.
        If dt.Rows.Count > 0 Then Exit Sub

        ' Steps are inserted in list order. Each insert is a separate statement, so a failure
        ' partway leaves the earlier steps in place.
        For Each escalao In LEscaloes

            Sql = "INSERT INTO Escaloes (IDGrupoEscalao, Escalao, Indice, Anos, Vencimento, Adicional, PosicaoRemuneratoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' @Escalao fills both Escalao and PosicaoRemuneratoria, so both columns hold the
            ' label, such as "C8.1". Adicional is fixed at 0, and both timestamps come from the
            ' database server clock.
            Sql &= "VALUES (@IDGrupo, @Escalao, @Indice, @Anos, @Vencimento, 0, @Escalao, GETDATE(), @Log, GETDATE(), @Log) "
            ' The tuple maps as Item1 to Indice, Item2 to Escalao, Item3 to Anos and Item4 to
            ' Vencimento; the version tag marks who created the row.
            Core.SQL.X(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("IDGrupo", IDGrupo), Core.SQL.Parameter("Indice", escalao.Item1), Core.SQL.Parameter("Escalao", escalao.Item2), Core.SQL.Parameter("Anos", escalao.Item3), Core.SQL.Parameter("Vencimento", escalao.Item4), Core.SQL.Parameter("Log", _LogVersao))

        Next

    End Sub



    ''' <summary>
    ''' Sets new step salaries for existing categories, matched by exact category name and by step
    ''' labels "1" to "7". Rows created by CriaCategorias use labels such as "A1" and names such as
    ''' "Professor Nível A", so these calls do not match them.
    ''' </summary>
    Private Sub AtualizaCategorias()


        ' Only step 1 is updated for this category; any other steps it has keep their current
        ' salaries.
        UpdateValoresTabelaEscaloesAngola("1", "Auxiliar de Educação", 183395.36)
        ' Each call is independent: a step label or category name that does not exist simply
        ' matches no rows, and nothing is logged.
        UpdateValoresTabelaEscaloesAngola("1", "Jardineiro", 174225.59)
        UpdateValoresTabelaEscaloesAngola("2", "Jardineiro", 183395.36)
        UpdateValoresTabelaEscaloesAngola("3", "Jardineiro", 193047.75)
        UpdateValoresTabelaEscaloesAngola("4", "Jardineiro", 209270.25)
        UpdateValoresTabelaEscaloesAngola("5", "Jardineiro", 240660.79)
        UpdateValoresTabelaEscaloesAngola("6", "Jardineiro", 276759.91)
        UpdateValoresTabelaEscaloesAngola("7", "Jardineiro", 318273.89)
        ' This category receives the same seven values as the one above, step by step.
        UpdateValoresTabelaEscaloesAngola("1", "Empregado de Limpeza", 174225.59)
        UpdateValoresTabelaEscaloesAngola("2", "Empregado de Limpeza", 183395.36)
        UpdateValoresTabelaEscaloesAngola("3", "Empregado de Limpeza", 193047.75)
        UpdateValoresTabelaEscaloesAngola("4", "Empregado de Limpeza", 209270.25)
        UpdateValoresTabelaEscaloesAngola("5", "Empregado de Limpeza", 240660.79)
        UpdateValoresTabelaEscaloesAngola("6", "Empregado de Limpeza", 276759.91)
        UpdateValoresTabelaEscaloesAngola("7", "Empregado de Limpeza", 318273.89)
        ' From here the values differ per category; each line sets one (step, category) pair.
        UpdateValoresTabelaEscaloesAngola("1", "Recepcionista", 209270.25)
        UpdateValoresTabelaEscaloesAngola("2", "Recepcionista", 241716.33)
        UpdateValoresTabelaEscaloesAngola("3", "Recepcionista", 257938.83)
        UpdateValoresTabelaEscaloesAngola("4", "Recepcionista", 274161.33)
        UpdateValoresTabelaEscaloesAngola("5", "Recepcionista", 315285.53)
        UpdateValoresTabelaEscaloesAngola("6", "Recepcionista", 362578.36)
        UpdateValoresTabelaEscaloesAngola("7", "Recepcionista", 416965.12)
        UpdateValoresTabelaEscaloesAngola("1", "Técnico de Acção de Controle Escolar", 209270.25)
        UpdateValoresTabelaEscaloesAngola("2", "Técnico de Acção de Controle Escolar", 241716.33)
        UpdateValoresTabelaEscaloesAngola("3", "Técnico de Acção de Controle Escolar", 257938.83)
        UpdateValoresTabelaEscaloesAngola("4", "Técnico de Acção de Controle Escolar", 274161.33)
        UpdateValoresTabelaEscaloesAngola("5", "Técnico de Acção de Controle Escolar", 315285.53)
        UpdateValoresTabelaEscaloesAngola("6", "Técnico de Acção de Controle Escolar", 362578.36)
        UpdateValoresTabelaEscaloesAngola("7", "Técnico de Acção de Controle Escolar", 416965.12)
        ' Steps 1 to 7 of this category use the same values as the next category, Técnico Médio de
        ' Acção e Controle Escolar.
        UpdateValoresTabelaEscaloesAngola("1", "Técnico Médio de Manutenção de Instalações", 292304.47)
        UpdateValoresTabelaEscaloesAngola("2", "Técnico Médio de Manutenção de Instalações", 307688.91)
        UpdateValoresTabelaEscaloesAngola("3", "Técnico Médio de Manutenção de Instalações", 388883.44)
        UpdateValoresTabelaEscaloesAngola("4", "Técnico Médio de Manutenção de Instalações", 409350.99)
        UpdateValoresTabelaEscaloesAngola("5", "Técnico Médio de Manutenção de Instalações", 429818.54)
        UpdateValoresTabelaEscaloesAngola("6", "Técnico Médio de Manutenção de Instalações", 459046.21)
        UpdateValoresTabelaEscaloesAngola("7", "Técnico Médio de Manutenção de Instalações", 546494.51)
        UpdateValoresTabelaEscaloesAngola("1", "Técnico Médio de Acção e Controle Escolar", 292304.47)
        UpdateValoresTabelaEscaloesAngola("2", "Técnico Médio de Acção e Controle Escolar", 307688.91)
        UpdateValoresTabelaEscaloesAngola("3", "Técnico Médio de Acção e Controle Escolar", 388883.44)
        UpdateValoresTabelaEscaloesAngola("4", "Técnico Médio de Acção e Controle Escolar", 409350.99)
        UpdateValoresTabelaEscaloesAngola("5", "Técnico Médio de Acção e Controle Escolar", 429818.54)
        UpdateValoresTabelaEscaloesAngola("6", "Técnico Médio de Acção e Controle Escolar", 459046.21)
        UpdateValoresTabelaEscaloesAngola("7", "Técnico Médio de Acção e Controle Escolar", 546494.51)
        ' Steps 1 and 2 match the maintenance technician scale, but from step 3 onward the values
        ' differ.
        UpdateValoresTabelaEscaloesAngola("1", "Operário de Manutenção de Instalações", 292304.47)
        UpdateValoresTabelaEscaloesAngola("2", "Operário de Manutenção de Instalações", 307688.91)
        UpdateValoresTabelaEscaloesAngola("3", "Operário de Manutenção de Instalações", 324452.16)
        UpdateValoresTabelaEscaloesAngola("4", "Operário de Manutenção de Instalações", 409350.99)
        UpdateValoresTabelaEscaloesAngola("5", "Operário de Manutenção de Instalações", 547785.16)
        UpdateValoresTabelaEscaloesAngola("6", "Operário de Manutenção de Instalações", 575174.42)
        UpdateValoresTabelaEscaloesAngola("7", "Operário de Manutenção de Instalações", 603933.14)
        UpdateValoresTabelaEscaloesAngola("1", "Técnico de Infância e Educação", 436200.58)
        UpdateValoresTabelaEscaloesAngola("2", "Técnico de Infância e Educação", 513177.16)
        UpdateValoresTabelaEscaloesAngola("3", "Técnico de Infância e Educação", 530481.16)
        UpdateValoresTabelaEscaloesAngola("4", "Técnico de Infância e Educação", 557005.22)
        UpdateValoresTabelaEscaloesAngola("5", "Técnico de Infância e Educação", 584855.48)
        UpdateValoresTabelaEscaloesAngola("6", "Técnico de Infância e Educação", 614098.25)
        UpdateValoresTabelaEscaloesAngola("7", "Técnico de Infância e Educação", 644803.16)
        UpdateValoresTabelaEscaloesAngola("1", "Técnico Médio de Infância e Educação", 530773.77)
        UpdateValoresTabelaEscaloesAngola("2", "Técnico Médio de Infância e Educação", 558709.24)
        UpdateValoresTabelaEscaloesAngola("3", "Técnico Médio de Infância e Educação", 588114.98)
        UpdateValoresTabelaEscaloesAngola("4", "Técnico Médio de Infância e Educação", 625654.24)
        UpdateValoresTabelaEscaloesAngola("5", "Técnico Médio de Infância e Educação", 656936.95)
        UpdateValoresTabelaEscaloesAngola("6", "Técnico Médio de Infância e Educação", 701608.66)
        UpdateValoresTabelaEscaloesAngola("7", "Técnico Médio de Infância e Educação", 835265.11)
        ' The last single-name block before the shared scales below.
        UpdateValoresTabelaEscaloesAngola("1", "Motorista de Ligeiro", 538890.58)
        UpdateValoresTabelaEscaloesAngola("2", "Motorista de Ligeiro", 567253.24)
        UpdateValoresTabelaEscaloesAngola("3", "Motorista de Ligeiro", 595615.9)
        UpdateValoresTabelaEscaloesAngola("4", "Motorista de Ligeiro", 625396.7)
        UpdateValoresTabelaEscaloesAngola("5", "Motorista de Ligeiro", 656666.53)
        UpdateValoresTabelaEscaloesAngola("6", "Motorista de Ligeiro", 689499.86)
        UpdateValoresTabelaEscaloesAngola("7", "Motorista de Ligeiro", 723974.85)

        ' These four categories share one identical scale, so the seven calls run once per name.
        ' An array literal is turned into a list only so it can be looped over.
        Dim Lprofs As List(Of String) = {"Técnico Médio Administrativo", "Técnico Médio de Contabilidade e Finanças", "Técnico Médio de Recursos Humanos", "Técnico Médio de Informática"}.ToList()
        ' Each name gets all seven steps before the loop moves to the next name.
        For Each prof As String In Lprofs
            UpdateValoresTabelaEscaloesAngola("1", prof, 614407.34)
            UpdateValoresTabelaEscaloesAngola("2", prof, 646744.57)
            UpdateValoresTabelaEscaloesAngola("3", prof, 680493.42)
            UpdateValoresTabelaEscaloesAngola("4", prof, 716308.86)
            UpdateValoresTabelaEscaloesAngola("5", prof, 754009.33)
            UpdateValoresTabelaEscaloesAngola("6", prof, 793694.03)
            UpdateValoresTabelaEscaloesAngola("7", prof, 835467.4)
        Next


        ' The variable is reassigned for a second shared scale; its steps 2 to 6 equal steps 3 to
        ' 7 of the scale above.
        Lprofs = {"Técnico de Médio de Acção Educativa Especial", "Técnico Superior de Acção e Controle Escolar"}.ToList()
        For Each prof As String In Lprofs
            UpdateValoresTabelaEscaloesAngola("1", prof, 646468.75)
            UpdateValoresTabelaEscaloesAngola("2", prof, 680493.42)
            UpdateValoresTabelaEscaloesAngola("3", prof, 716308.86)
            UpdateValoresTabelaEscaloesAngola("4", prof, 754009.33)
            UpdateValoresTabelaEscaloesAngola("5", prof, 793694.03)
            UpdateValoresTabelaEscaloesAngola("6", prof, 835467.4)
            UpdateValoresTabelaEscaloesAngola("7", prof, 877240.77)
        Next


        ' Six categories share this higher scale; the values rise from 652341.22 at step 1 to
        ' 1461675.07 at step 7.
        Lprofs = {"Técnico Superior de Recursos Humanos", "Técnico Superior de Informática", "Técnico Superior de Infância e Educação", "Técnico Superior de Enfermagem", "Técnico Superior de Contabilidade e Finanças", "Técnico Superior de Acção Educativa Especial"}.ToList()
        For Each prof As String In Lprofs
            UpdateValoresTabelaEscaloesAngola("1", prof, 652341.22)
            UpdateValoresTabelaEscaloesAngola("2", prof, 776286.06)
            UpdateValoresTabelaEscaloesAngola("3", prof, 892728.97)
            UpdateValoresTabelaEscaloesAngola("4", prof, 1026638.31)
            UpdateValoresTabelaEscaloesAngola("5", prof, 1180634.06)
            UpdateValoresTabelaEscaloesAngola("6", prof, 1392071.5)
            UpdateValoresTabelaEscaloesAngola("7", prof, 1461675.07)
        Next

        ' The name must match CATEGORIA exactly, so only categories named plainly "Professor" are
        ' updated.
        UpdateValoresTabelaEscaloesAngola("1", "Professor", 784509.56)
        UpdateValoresTabelaEscaloesAngola("2", "Professor", 823735.04)
        UpdateValoresTabelaEscaloesAngola("3", "Professor", 864921.79)
        UpdateValoresTabelaEscaloesAngola("4", "Professor", 1297382.68)
        UpdateValoresTabelaEscaloesAngola("5", "Professor", 1946074.02)
        UpdateValoresTabelaEscaloesAngola("6", "Professor", 2919111.03)
        ' Step 7 is the highest value in this method.
        UpdateValoresTabelaEscaloesAngola("7", "Professor", 3135247.5)

        ' The last category updated before the method ends.
        UpdateValoresTabelaEscaloesAngola("1", "Educador de Infância", 1124577.3)
        UpdateValoresTabelaEscaloesAngola("2", "Educador de Infância", 1237035.03)
        UpdateValoresTabelaEscaloesAngola("3", "Educador de Infância", 1348368.18)
        UpdateValoresTabelaEscaloesAngola("4", "Educador de Infância", 1415786.59)
        UpdateValoresTabelaEscaloesAngola("5", "Educador de Infância", 1543207.39)
        UpdateValoresTabelaEscaloesAngola("6", "Educador de Infância", 1620367.75)
        UpdateValoresTabelaEscaloesAngola("7", "Educador de Infância", 1788787.19)





        'Fim
    End Sub

    ''' <summary>
    ''' Finds every step row of a negative-code category with this exact name and step label whose
    ''' salary differs from NovoValor. For each row it writes a D_LOG entry and then sets the new
    ''' salary. Rows already at NovoValor are excluded, so a rerun neither updates nor logs them
    ''' again.
    ''' </summary>
    Private Sub UpdateValoresTabelaEscaloesAngola(Escalao As String, CategoriaProf As String, NovoValor As Double)

        Dim Sql As String

        ' Anos and Indice are read but not used; only the key and the current salary are used
        ' below.
        Sql = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
        Sql &= "FROM Escaloes INNER JOIN "
        Sql &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
        Sql &= "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
        ' NovoValor goes into the SQL text as a literal. Replace turns the Double into a string
        ' using the current culture and swaps a comma for a dot, so 183395,36 becomes 183395.36.
        ' The CodME < 0 filter limits the change to negative-code categories.
        Sql &= "WHERE (CategoriaProfissional.CATEGORIA = @Categoria) AND (Escaloes.Escalao = @Escalao) AND " &
               "(Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") AND (CategoriaProfissional.CodME < 0) "
        ' The category name and step label are parameters; only the salary comparison is written
        ' into the SQL text.
        Dim dt As DataTable = Core.SQL.Q(Core.Shared.BdItem.pessoal, Sql, Core.SQL.Parameter("Categoria", CategoriaProf), Core.SQL.Parameter("Escalao", Escalao))

        ' No matching row means every target step is already at the new value or does not exist.
        If dt.Rows.Count = 0 Then Exit Sub

        ' Several rows can match, for example when several negative-code categories share one
        ' name; each is logged and updated separately.
        For Each row As DataRow In dt.Rows

            ' A 0 fallback key would make the UPDATE below match no row.
            Dim PK As Integer = Core.Extensions.Data.DataRows.Try(row, "PK_Escaloes", 0)
            ' The old salary is read only to record it in the log text.
            Dim vencimento As Double = Core.Extensions.Data.DataRows.Try(row, "Vencimento", 0.0)
            ' Example text for a hypothetical row 57 changing 170000.5 to 174225.59 in step 1 of
            ' Jardineiro: "Atualizou PK:57; Categoria:Jardineiro; Escalao:1; De:170000.5;
            ' Para:174225.59".
            Dim registo As String = "Atualizou PK:" & PK & "; Categoria:" & CategoriaProf & "; Escalao:" & Escalao & "; De:" & Replace(vencimento, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".")

            ' Each change gets its own log row, and AnexoLOG is written as NULL.
            Sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' AnoEconomico is fixed at 2025 in the SQL text, and TipoLOG is a constant label
            ' shared by every row this method writes.
            Sql &= "VALUES (" & 2025 & ", 'ATUALIZACAO TABELA ESCALOES ANGOLA', @Registo, NULL, GETDATE(), @Log, GETDATE(), @Log)"
            ' The log insert and the update go through the Pessoal provider helper connection,
            ' whereas the lookup above used BdItem.pessoal.
            Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, Core.SQL.Parameter("Registo", registo), Core.SQL.Parameter("Log", _LogVersao))

            ' The log row is written first, so if this update fails, its log entry still exists.
            ' The update targets one row by primary key, with the new value written as a
            ' dot-decimal literal.
            Sql = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & PK & ") "
            ' Every value is already in the SQL text, so the call passes the empty parameter set.
            Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, Core.SQL.EmptyParam)

        Next

    End Sub


End Class
End Namespace
