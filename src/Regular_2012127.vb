' Adds two secondary technological courses, with internal codes 387 and 388, to the database. It
' first creates the disciplines 537 to 548 that the courses use. It then looks up foreign-language
' option group IDs in BD_10 and four discipline type IDs through the Basico connection, and feeds
' them into each course's matrix rows and their distributions. Each course is built only when
' VerificaSeCursoExiste reports it missing, so a rerun skips that block. A final BD_2 update sets
' the school-year columns of both courses whether or not they were just created.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix

#Region "Atualizações para Cadeia Nacional"

#Region "Atualização 2013-10-25"

    Friend Class Regular_2012127
        Inherits RegularHelper : Implements IUpdateBD
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BD_2
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2013, 10, 28, 19, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' Run satisfies IUpdateBD by handing off to the inherited MotherRun, while this step's own
        ''' work sits in ChildRun.
        ''' </summary>
        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Disciplines are created first, ahead of the matrix rows that use the same numbers. All
        ''' ID lookups run before either course block, and each block depends on those IDs.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            'Criar as disciplinas necessárias
            CriaDisciplina(537, "Moral, Etica e Deontologia", "M.E.D.", "MED", 1, True)
            ' Each call passes an ID, a full name, two short forms, the value 1 and True.
            ' Disciplines 537 and 542 serve both courses, 538 to 541 only the first, and 543 to
            ' 548 only the second.
            CriaDisciplina(538, "Psicopedagogia e Bases do Treino Desportivo", "P.B.T.D.", "PBTD", 1, True)
            CriaDisciplina(539, "Animação e Práticas Desportivas", "A.P.D.", "APD", 1, True)
            CriaDisciplina(540, "Gestão, Direcção e Informatização de Instituições Desportivas", "G.D.I.I.D.", "GDIID", 1, True)
            CriaDisciplina(541, "Psicologia do Desporto", "Psi. Desporto", "P.D.", 1, True)
            CriaDisciplina(542, "Projecto Tecnológico e Estágio", "P.T. Est.", "PTE", 1, True)
            CriaDisciplina(543, "Física e Química B", "F.Q. B", "FQ B", 1, True)
            CriaDisciplina(544, "Técnicas de Programação", "Tec. Prog.", "TP", 1, True)
            CriaDisciplina(545, "Fundamentos e Arquitectura de Computadores", "F.A.C.", "FAC", 1, True)
            CriaDisciplina(546, "Implementação e Exploração de Bases de Dados", "Imp. E. B.D.", "IEBD", 1, True)
            CriaDisciplina(547, "Programação Internet", "Prog. Internet", "PI", 1, True)
            CriaDisciplina(548, "Tecnologias e Desenvolvimento Multimédia", "Tec. Des. Mult.", "TDM", 1, True)

            'Requisitar as LINGUAS em geral e depois obter os ID's
            Dim sqlGrupos As String = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"
            ' Designacao must match exactly, including accents and the roman numeral.
            Dim query As String = String.Format(sqlGrupos, "Língua Estrangeira I")
            ' Rows(0)(0) reads the first column of the first row. If no group has this name, the
            ' row lookup throws and the step stops before either course block. The Object value is
            ' converted to Integer implicitly.
            Dim grupoOpcaoDisciplinarLE1 As Integer = SQL.Q(BdItem.BD_10, query, SQL.EmptyParam).Rows(0)(0)

            query = String.Format(sqlGrupos, "Língua Estrangeira II")
            Dim grupoOpcaoDisciplinarLE2 As Integer = SQL.Q(BdItem.BD_10, query, SQL.EmptyParam).Rows(0)(0)

            query = String.Format(sqlGrupos, "Língua Estrangeira III")
            Dim grupoOpcaoDisciplinarLE3 As Integer = SQL.Q(BdItem.BD_10, query, SQL.EmptyParam).Rows(0)(0)

            ' The same variable is reused for a second template on C_TipoDisciplinaSecundario,
            ' read through the Basico connection instead of a BdItem.
            sqlGrupos = "SELECT Pk_TipoDisciplina FROM C_TipoDisciplinaSecundario WHERE Designacao = '{0}'"
            ' The type names start with an underscore and must match exactly. As with the groups,
            ' a missing name makes Rows(0) throw.
            Dim tipoGeral As Integer = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(sqlGrupos, "_Geral"), SQL.EmptyParam).Rows(0)(0)
            Dim tipoGeralLE As Integer = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(sqlGrupos, "_Geral Língua Estrangeira"), SQL.EmptyParam).Rows(0)(0)
            Dim tipoCientifica As Integer = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(sqlGrupos, "_Cientifica"), SQL.EmptyParam).Rows(0)(0)
            Dim tipoTecnologico As Integer = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(sqlGrupos, "_TecnologicaA"), SQL.EmptyParam).Rows(0)(0)

            'Criar cursos
            If Not VerificaSeCursoExiste(387) Then
                'Desporto
                Dim cD As Integer = CriaCursoSecundario("Curso Tecnológico de Animação e Gestão Desportiva", "DEC. LEI 960/2009", 387)
                ' Arguments are the course ID, a discipline ID, a running order, the component
                ' text, a total and an option group, with 0 when the row has no group. In every
                ' row of this file the total equals the sum of the last three numbers passed to
                ' CriaDistribuicaoSec for that matrix: 12 here, against 4 + 4 + 4 below.
                Dim idMatriz1 As Integer = CriaMatrizSecundario(cD, 168, 1, "Geral", 12, 0)
                Dim idMatriz2 As Integer = CriaMatrizSecundario(cD, 185, 2, "Geral", 8, 0)
                ' Rows 3 to 10 list disciplines 13 to 16 twice, once tied to the first language
                ' group and once to the second.
                Dim idMatriz3 As Integer = CriaMatrizSecundario(cD, 13, 3, "Geral", 8, grupoOpcaoDisciplinarLE1)
                Dim idMatriz4 As Integer = CriaMatrizSecundario(cD, 14, 4, "Geral", 8, grupoOpcaoDisciplinarLE1)
                Dim idMatriz5 As Integer = CriaMatrizSecundario(cD, 15, 5, "Geral", 8, grupoOpcaoDisciplinarLE1)
                Dim idMatriz6 As Integer = CriaMatrizSecundario(cD, 16, 6, "Geral", 8, grupoOpcaoDisciplinarLE1)
                Dim idMatriz7 As Integer = CriaMatrizSecundario(cD, 13, 7, "Geral", 8, grupoOpcaoDisciplinarLE2)
                Dim idMatriz8 As Integer = CriaMatrizSecundario(cD, 14, 8, "Geral", 8, grupoOpcaoDisciplinarLE2)
                Dim idMatriz9 As Integer = CriaMatrizSecundario(cD, 15, 9, "Geral", 8, grupoOpcaoDisciplinarLE2)
                Dim idMatriz10 As Integer = CriaMatrizSecundario(cD, 16, 10, "Geral", 8, grupoOpcaoDisciplinarLE2)
                Dim idMatriz11 As Integer = CriaMatrizSecundario(cD, 20, 11, "Geral", 6, 0)
                Dim idMatriz12 As Integer = CriaMatrizSecundario(cD, 537, 12, "Geral", 4, 0)
                ' The component text switches from Geral to Científica and later to Tecnológica,
                ' and the type ID passed for each matrix below follows the same split.
                Dim idMatriz13 As Integer = CriaMatrizSecundario(cD, 202, 13, "Científica", 18, 0)
                Dim idMatriz14 As Integer = CriaMatrizSecundario(cD, 215, 14, "Científica", 18, 0)
                Dim idMatriz15 As Integer = CriaMatrizSecundario(cD, 203, 15, "Científica", 12, 0)
                Dim idMatriz16 As Integer = CriaMatrizSecundario(cD, 538, 16, "Tecnológica", 12, 0)
                Dim idMatriz17 As Integer = CriaMatrizSecundario(cD, 539, 17, "Tecnológica", 12, 0)
                Dim idMatriz18 As Integer = CriaMatrizSecundario(cD, 540, 18, "Tecnológica", 8, 0)
                Dim idMatriz19 As Integer = CriaMatrizSecundario(cD, 541, 19, "Tecnológica", 4, 0)
                Dim idMatriz20 As Integer = CriaMatrizSecundario(cD, 542, 20, "Tecnológica", 10, 0)
                ' The second argument is False for every distribution in this file. The type is
                ' tipoGeral for the plain general rows and tipoGeralLE for rows 3 to 10, which
                ' carry an option group.
                CriaDistribuicaoSec(idMatriz1, False, tipoGeral, 4, 4, 4)
                CriaDistribuicaoSec(idMatriz2, False, tipoGeral, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz3, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz4, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz5, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz6, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz7, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz8, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz9, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz10, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz11, False, tipoGeral, 2, 2, 2)
                CriaDistribuicaoSec(idMatriz12, False, tipoGeral, 0, 2, 2)
                CriaDistribuicaoSec(idMatriz13, False, tipoCientifica, 6, 6, 6)
                CriaDistribuicaoSec(idMatriz14, False, tipoCientifica, 6, 6, 6)
                CriaDistribuicaoSec(idMatriz15, False, tipoCientifica, 6, 6, 0)
                CriaDistribuicaoSec(idMatriz16, False, tipoTecnologico, 4, 4, 4)
                CriaDistribuicaoSec(idMatriz17, False, tipoTecnologico, 4, 4, 4)
                ' As an example of the total rule, matrix 18 was given 8, split here as 4 + 2 + 2.
                CriaDistribuicaoSec(idMatriz18, False, tipoTecnologico, 4, 2, 2)
                ' Leading zeros leave the first one or two positions empty, so disciplines 541 and
                ' 542 get values only in the last position.
                CriaDistribuicaoSec(idMatriz19, False, tipoTecnologico, 0, 0, 4)
                CriaDistribuicaoSec(idMatriz20, False, tipoTecnologico, 0, 0, 10)
            End If

            ' This check is independent of the one for 387, so a database holding only one of the
            ' courses still receives the other.
            If Not VerificaSeCursoExiste(388) Then
                'Informática
                Dim cI As Integer = CriaCursoSecundario("Curso Tecnológico de Informática e Tecnologias Multimédia", "DEC. LEI 960/2009", 388)
                ' The first 14 matrix rows repeat the first course under the new course ID. From
                ' row 15 the scientific and technological rows differ and run to 23.
                Dim idMatriz1 As Integer = CriaMatrizSecundario(cI, 168, 1, "Geral", 12, 0)
                Dim idMatriz2 As Integer = CriaMatrizSecundario(cI, 185, 2, "Geral", 8, 0)
                Dim idMatriz3 As Integer = CriaMatrizSecundario(cI, 13, 3, "Geral", 8, grupoOpcaoDisciplinarLE1)
                Dim idMatriz4 As Integer = CriaMatrizSecundario(cI, 14, 4, "Geral", 8, grupoOpcaoDisciplinarLE1)
                Dim idMatriz5 As Integer = CriaMatrizSecundario(cI, 15, 5, "Geral", 8, grupoOpcaoDisciplinarLE1)
                Dim idMatriz6 As Integer = CriaMatrizSecundario(cI, 16, 6, "Geral", 8, grupoOpcaoDisciplinarLE1)
                Dim idMatriz7 As Integer = CriaMatrizSecundario(cI, 13, 7, "Geral", 8, grupoOpcaoDisciplinarLE2)
                Dim idMatriz8 As Integer = CriaMatrizSecundario(cI, 14, 8, "Geral", 8, grupoOpcaoDisciplinarLE2)
                Dim idMatriz9 As Integer = CriaMatrizSecundario(cI, 15, 9, "Geral", 8, grupoOpcaoDisciplinarLE2)
                Dim idMatriz10 As Integer = CriaMatrizSecundario(cI, 16, 10, "Geral", 8, grupoOpcaoDisciplinarLE2)
                Dim idMatriz11 As Integer = CriaMatrizSecundario(cI, 20, 11, "Geral", 6, 0)
                Dim idMatriz12 As Integer = CriaMatrizSecundario(cI, 537, 12, "Geral", 4, 0)
                Dim idMatriz13 As Integer = CriaMatrizSecundario(cI, 202, 13, "Científica", 18, 0)
                Dim idMatriz14 As Integer = CriaMatrizSecundario(cI, 215, 14, "Científica", 18, 0)
                Dim idMatriz15 As Integer = CriaMatrizSecundario(cI, 186, 15, "Científica", 12, 0)
                ' Discipline 543 is a second Científica row here, so this course has four
                ' scientific rows against three in the first.
                Dim idMatriz16 As Integer = CriaMatrizSecundario(cI, 543, 16, "Científica", 12, 0)
                Dim idMatriz17 As Integer = CriaMatrizSecundario(cI, 544, 17, "Tecnológica", 10, 0)
                Dim idMatriz18 As Integer = CriaMatrizSecundario(cI, 545, 18, "Tecnológica", 8, 0)
                ' 416 is a discipline this step does not create, unlike its neighbours.
                Dim idMatriz19 As Integer = CriaMatrizSecundario(cI, 416, 19, "Tecnológica", 4, 0)
                Dim idMatriz20 As Integer = CriaMatrizSecundario(cI, 546, 20, "Tecnológica", 8, 0)
                Dim idMatriz21 As Integer = CriaMatrizSecundario(cI, 547, 21, "Tecnológica", 4, 0)
                Dim idMatriz22 As Integer = CriaMatrizSecundario(cI, 548, 22, "Tecnológica", 6, 0)
                Dim idMatriz23 As Integer = CriaMatrizSecundario(cI, 542, 23, "Tecnológica", 10, 0)
                CriaDistribuicaoSec(idMatriz1, False, tipoGeral, 4, 4, 4)
                CriaDistribuicaoSec(idMatriz2, False, tipoGeral, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz3, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz4, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz5, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz6, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz7, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz8, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz9, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz10, False, tipoGeralLE, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz11, False, tipoGeral, 2, 2, 2)
                CriaDistribuicaoSec(idMatriz12, False, tipoGeral, 0, 2, 2)
                CriaDistribuicaoSec(idMatriz13, False, tipoCientifica, 6, 6, 6)
                CriaDistribuicaoSec(idMatriz14, False, tipoCientifica, 6, 6, 6)
                CriaDistribuicaoSec(idMatriz15, False, tipoCientifica, 6, 6, 0)
                CriaDistribuicaoSec(idMatriz16, False, tipoCientifica, 6, 6, 0)
                ' Matrix 17 was given 10, split as 6 + 4 + 0.
                CriaDistribuicaoSec(idMatriz17, False, tipoTecnologico, 6, 4, 0)
                CriaDistribuicaoSec(idMatriz18, False, tipoTecnologico, 4, 4, 0)
                CriaDistribuicaoSec(idMatriz19, False, tipoTecnologico, 4, 0, 0)
                CriaDistribuicaoSec(idMatriz20, False, tipoTecnologico, 0, 4, 4)
                CriaDistribuicaoSec(idMatriz21, False, tipoTecnologico, 0, 0, 4)
                CriaDistribuicaoSec(idMatriz22, False, tipoTecnologico, 0, 0, 6)
                ' This is the last distribution, with 10 in the final position to match the total
                ' of matrix 23. The C_Curso update after it runs on every pass, even when both
                ' courses already existed, and touches only rows where CursoOficial is non-zero.
                CriaDistribuicaoSec(idMatriz23, False, tipoTecnologico, 0, 0, 10)
            End If

            'Colocar os DataFim a -
            SQL.X(BdItem.BD_2, "UPDATE C_Curso SET AnoLectivoInicio = 2009, AnoLectivoFim = 0 WHERE Codigo_Interno IN (387, 388) AND CursoOficial <> 0", SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Version returns a fixed identifier that differs for each update class, alongside
        ''' CreatedOn.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.127"
        End Function
    End Class

#End Region

#End Region

End Namespace
