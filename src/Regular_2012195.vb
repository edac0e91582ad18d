' Adds two secondary courses, internal codes 486 and 487, to the Historico database, each with its
' curriculum matrix and one distribution row per matrix entry, and then sets the start and end
' school years of both. The three foreign-language option groups are looked up by designation in
' the Comum database first, because their keys feed the language rows of both courses. Each course
' is built only when VerificaSeCursoExiste reports it absent, but the closing year updates run
' every time.
Imports System.Data
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' [C_Curso] [C_MatrizCurricular] [C_Disciplina] Criação de Novos Cursos de Ensino Regular: Curso Artistico 10º Ano Comum (DL Nº139/2012) e Curso Artistico 10º Ano Comum (DL Nº74/2004), tornando o curso já existente com Ano lectivo diferente e inactivo da seguinte forma: OFICIAL: Ano Lectivo: 2012 – Inicio
''' </summary>
Friend Class Regular_2012195
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Historico
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 12, 11, 17, 8, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' String.Format fills {0} with a literal designation, so the same template serves all
        ' three lookups.
        Dim SQL As String = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"
        Dim SQLLinguaEstrageiraI As String = String.Format(SQL, "Língua Estrangeira I")
        Dim SQLLinguaEstrageiraII As String = String.Format(SQL, "Língua Estrangeira II")
        Dim SQLLinguaEstrageiraIII As String = String.Format(SQL, "Língua Estrangeira III")
        Dim dtCodigoLE As DataTable
        Dim CodigoLeI, CodigoLeII, CodigoLeIII As Integer
        ' Each lookup reads the first column of the first row. If a designation has no row,
        ' Rows(0) throws before any course is created, and any extra matches are ignored.
        dtCodigoLE = Core.SQL.Q(Core.Shared.BdItem.Comum, SQLLinguaEstrageiraI, Core.SQL.EmptyParam)
        ' CInt converts that value to Integer and would throw on a DBNull.
        CodigoLeI = CInt(dtCodigoLE.Rows(0).Item(0))
        dtCodigoLE = Core.SQL.Q(Core.Shared.BdItem.Comum, SQLLinguaEstrageiraII, Core.SQL.EmptyParam)
        CodigoLeII = CInt(dtCodigoLE.Rows(0).Item(0))
        dtCodigoLE = Core.SQL.Q(Core.Shared.BdItem.Comum, SQLLinguaEstrageiraIII, Core.SQL.EmptyParam)
        CodigoLeIII = CInt(dtCodigoLE.Rows(0).Item(0))
        ' This guard makes a rerun skip the whole 486 block, so no matrix or distribution row is
        ' duplicated.
        If Not VerificaSeCursoExiste(486) Then
            Dim lastCurso As Integer
            'Criação de novo Curso no regular
            lastCurso = CriaCursoSecundario("Curso Artistico 10º Ano Comum (DL Nº139/2012)", "DEC. LEI 139/2012", 486)
            Dim Port As Integer
            Dim LeI1, LeI2, LeI3, LeI4 As Integer
            Dim LeII1, LeII2, LeII3, LeII4 As Integer
            Dim LeIII1, LeIII2, LeIII3, LeIII4 As Integer
            Dim QSFA As Integer
            Dim MSFA As Integer
            Dim HI As Integer
            Dim GA As Integer
            Dim ACD As Integer
            Dim Complementar As Integer
            'Portugues
            Port = CriaMatrizSecundario(lastCurso, 168, 1, "Geral", 6, Nothing)
            'Linguas Estrangeiras
            LeI1 = CriaMatrizSecundario(lastCurso, 13, 2, "Geral", 4, CodigoLeI)
            ' Each language group repeats disciplines 13 to 16, with orders running on from 2 to
            ' 13. Only the group key from the lookups separates the LeI, LeII and LeIII rows, and
            ' Nothing fills that slot for rows outside a language group.
            LeI2 = CriaMatrizSecundario(lastCurso, 14, 3, "Geral", 4, CodigoLeI)
            LeI3 = CriaMatrizSecundario(lastCurso, 15, 4, "Geral", 4, CodigoLeI)
            LeI4 = CriaMatrizSecundario(lastCurso, 16, 5, "Geral", 4, CodigoLeI)
            LeII1 = CriaMatrizSecundario(lastCurso, 13, 6, "Geral", 4, CodigoLeII)
            LeII2 = CriaMatrizSecundario(lastCurso, 14, 7, "Geral", 4, CodigoLeII)
            LeII3 = CriaMatrizSecundario(lastCurso, 15, 8, "Geral", 4, CodigoLeII)
            LeII4 = CriaMatrizSecundario(lastCurso, 16, 9, "Geral", 4, CodigoLeII)
            LeIII1 = CriaMatrizSecundario(lastCurso, 13, 10, "Geral", 4, CodigoLeIII)
            LeIII2 = CriaMatrizSecundario(lastCurso, 14, 11, "Geral", 4, CodigoLeIII)
            LeIII3 = CriaMatrizSecundario(lastCurso, 15, 12, "Geral", 4, CodigoLeIII)
            LeIII4 = CriaMatrizSecundario(lastCurso, 16, 13, "Geral", 4, CodigoLeIII)
            'História
            HI = CriaMatrizSecundario(lastCurso, 185, 14, "Geral", 4, Nothing)
            'Geografia
            GA = CriaMatrizSecundario(lastCurso, 20, 15, "Geral", 4, Nothing)
            ' Every distribution call takes the key returned by its matrix call, so it must come
            ' after that call. The third argument is 21 for Portuguese, History and Geography and
            ' 22 for all twelve language rows, and the last two numbers are 0.0 throughout.
            CriaDistribuicaoSec(Port, False, 21, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeI1, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeI2, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeI3, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeI4, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeII1, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeII2, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeII3, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeII4, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeIII1, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeIII2, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeIII3, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeIII4, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(HI, False, 21, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(GA, False, 21, 4.0, 0.0, 0.0)
            'Oções
            QSFA = CriaMatrizSecundario(lastCurso, 215, 16, "Específica", 6, Nothing)
            ' The three "Específica" rows continue the order at 16 to 18, after Geography's 15.
            MSFA = CriaMatrizSecundario(lastCurso, 213, 17, "Específica", 6, Nothing)
            ACD = CriaMatrizSecundario(lastCurso, 496, 18, "Específica", 6, Nothing)
            CriaDistribuicaoSec(QSFA, False, 23, 4.0, 0.0, 0.0)
            ' These three rows differ in their distribution: 23 with 4.0 for the first, then 25
            ' with 6.0 and 25 with 8.0 for the other two.
            CriaDistribuicaoSec(MSFA, False, 25, 6.0, 0.0, 0.0)
            CriaDistribuicaoSec(ACD, False, 25, 8.0, 0.0, 0.0)
            ' The complementary row takes the next order, 19, and gets distribution 27 with 1.0.
            Complementar = CriaMatrizSecundario(lastCurso, 12, 19, "Específica", 3, Nothing)
            CriaDistribuicaoSec(Complementar, False, 27, 1.0, 0.0, 0.0)
        End If
        ' Course 487 repeats the 486 layout under its own existence check and reuses the three
        ' language group keys fetched at the top.
        If Not VerificaSeCursoExiste(487) Then
            Dim lastCurso As Integer
            'Criação de novo Curso no regular
            lastCurso = CriaCursoSecundario("Curso Artistico 10º Ano Comum (DL Nº74/2004)", "DEC. LEI Nº74/2004", 487)
            Dim Port As Integer
            Dim LeI1, LeI2, LeI3, LeI4 As Integer
            Dim LeII1, LeII2, LeII3, LeII4 As Integer
            Dim LeIII1, LeIII2, LeIII3, LeIII4 As Integer
            Dim QSFA As Integer
            Dim MSFA As Integer
            Dim HI As Integer
            Dim GA As Integer
            Dim DiscGeral As Integer
            Dim ACD As Integer
            Dim Complementar As Integer
            'Portugues
            Port = CriaMatrizSecundario(lastCurso, 168, 1, "Geral", 6, Nothing)
            'Linguas Estrangeiras
            LeI1 = CriaMatrizSecundario(lastCurso, 13, 2, "Geral", 4, CodigoLeI)
            ' The language rows match course 486 exactly: disciplines 13 to 16 per group, with
            ' orders 2 to 13.
            LeI2 = CriaMatrizSecundario(lastCurso, 14, 3, "Geral", 4, CodigoLeI)
            LeI3 = CriaMatrizSecundario(lastCurso, 15, 4, "Geral", 4, CodigoLeI)
            LeI4 = CriaMatrizSecundario(lastCurso, 16, 5, "Geral", 4, CodigoLeI)
            LeII1 = CriaMatrizSecundario(lastCurso, 13, 6, "Geral", 4, CodigoLeII)
            LeII2 = CriaMatrizSecundario(lastCurso, 14, 7, "Geral", 4, CodigoLeII)
            LeII3 = CriaMatrizSecundario(lastCurso, 15, 8, "Geral", 4, CodigoLeII)
            LeII4 = CriaMatrizSecundario(lastCurso, 16, 9, "Geral", 4, CodigoLeII)
            LeIII1 = CriaMatrizSecundario(lastCurso, 13, 10, "Geral", 4, CodigoLeIII)
            LeIII2 = CriaMatrizSecundario(lastCurso, 14, 11, "Geral", 4, CodigoLeIII)
            LeIII3 = CriaMatrizSecundario(lastCurso, 15, 12, "Geral", 4, CodigoLeIII)
            LeIII4 = CriaMatrizSecundario(lastCurso, 16, 13, "Geral", 4, CodigoLeIII)
            'História
            HI = CriaMatrizSecundario(lastCurso, 185, 14, "Geral", 4, Nothing)
            'Geografia
            GA = CriaMatrizSecundario(lastCurso, 20, 15, "Geral", 4, Nothing)
            ' Discipline 71 is the one extra "Geral" row, at order 16, so the option rows shift to
            ' 17 to 19 and the complementary row to 20.
            DiscGeral = CriaMatrizSecundario(lastCurso, 71, 16, "Geral", 4, Nothing)
            CriaDistribuicaoSec(Port, False, 21, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeI1, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeI2, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeI3, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeI4, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeII1, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeII2, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeII3, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeII4, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeIII1, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeIII2, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeIII3, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(LeIII4, False, 22, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(HI, False, 21, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(GA, False, 21, 4.0, 0.0, 0.0)
            ' Distributed like Portuguese, History and Geography, with 21 and 4.0.
            CriaDistribuicaoSec(DiscGeral, False, 21, 4.0, 0.0, 0.0)
            'Oções
            QSFA = CriaMatrizSecundario(lastCurso, 215, 17, "Específica", 6, Nothing)
            MSFA = CriaMatrizSecundario(lastCurso, 213, 18, "Específica", 6, Nothing)
            ACD = CriaMatrizSecundario(lastCurso, 496, 19, "Específica", 6, Nothing)
            CriaDistribuicaoSec(QSFA, False, 23, 4.0, 0.0, 0.0)
            CriaDistribuicaoSec(MSFA, False, 25, 6.0, 0.0, 0.0)
            CriaDistribuicaoSec(ACD, False, 25, 8.0, 0.0, 0.0)
            ' Order 20 keeps the complementary row last, after the options at 17 to 19.
            Complementar = CriaMatrizSecundario(lastCurso, 12, 20, "Específica", 3, Nothing)
            CriaDistribuicaoSec(Complementar, False, 27, 1.0, 0.0, 0.0)
        End If
        ' These two updates sit outside the guards, so they also run when both courses already
        ' existed. Course 486 gets start 2012 and end 0, and 487 gets start 2004 and end 2011.
        Core.SQL.X(Core.Shared.BdItem.Historico, "UPDATE C_Curso SET AnoLectivoInicio = 2012, AnoLectivoFim = 0 WHERE Codigo_Interno = 486", Core.SQL.EmptyParam)
        ' Rerunning sets the same values again, so this step can be repeated.
        Core.SQL.X(Core.Shared.BdItem.Historico, "UPDATE C_Curso SET AnoLectivoInicio = 2004, AnoLectivoFim = 2011 WHERE Codigo_Interno = 487", Core.SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.195"
    End Function

End Class
End Namespace
