' Creates two course records with the same name, area, ANQ code and decree, one under key 630 and
' one under 631, then builds each course's curriculum matrix. Curso_AcompanhanteCriancas calls the
' inherited CriaCurriculosCEF per course and, only when it returns True, adds one matrix entry per
' discipline through CriaMatrizEDistribuicaoCurricular. Both courses list the same eleven
' disciplines in the same order and differ in the DRE code and in the sixth argument of most
' matrix calls.
Imports InovarMais.Core.Extensions.StringExt
Imports InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012319
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 7, 5, 17, 24, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        '=== CRIAR OS 2 CURSOS =====
        Curso_AcompanhanteCriancas()
    End Sub


    Private Sub Curso_AcompanhanteCriancas()
        Dim idCursoPai As Integer = 630
        Dim idCursoFilho As Integer = 631
        ' Only the first course uses this variable; the second call passes 17 directly in the same
        ' position.
        Dim codigo_DRE As Integer = 16
        Dim codigo_ANQ As Integer = 761361

        ' The matrix block runs only when this call returns True; a False result skips the first
        ' course's disciplines, but the second course is still attempted.
        Dim existeCursoPai As Boolean = CriaCurriculosCEF("Cuidador/a de Crianças e Jovens", "Serviços de Apoio a Crianças e Jovens", 36, idCursoPai, codigo_DRE, codigo_ANQ, 1, 0, True, "Despacho Conjunto Nº 453/2004")
        If existeCursoPai Then

            ' One list instance is passed to every matrix call for this course and a separate one
            ' to the second course's calls, so nothing in it carries over between the courses.
            Dim listaOidsCls As System.Collections.Generic.List(Of Double) = New System.Collections.Generic.List(Of Double)()

            'Disciplinas de Formação
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaOidsCls, 0)
            'Obrigatórias por área de educação e formação
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaOidsCls, 0)
            ' Disciplines 13 to 16 are the only ones passing 21 as the third argument; every other
            ' call passes 0.
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaOidsCls, 0)
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaOidsCls, 0)
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaOidsCls, 0)
            'Módulos
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaOidsCls, 0)
            ' From 72 the second text changes to Cidadania e Sociedade while the first stays
            ' Sociocultural, until discipline 65 changes both.
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, listaOidsCls, 0)
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaOidsCls, 0)
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, listaOidsCls, 0)
            'Disciplina Científica
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 65, 0, "Cientifica", "Ciências Aplicadas", 210, listaOidsCls, 0)
            'Módulo Técnico
            CriaMatrizEDistribuicaoCurricular(idCursoPai, 70, 0, "Cientifica", "Ciências Aplicadas", 123, listaOidsCls, 0)
        End If

        ' Same arguments as the first call except the key 631 and the DRE code 17; its result
        ' gates the second matrix independently of the first.
        Dim existeCursoFilho As Boolean = CriaCurriculosCEF("Cuidador/a de Crianças e Jovens", "Serviços de Apoio a Crianças e Jovens", 36, idCursoFilho, 17, codigo_ANQ, 1, 0, True, "Despacho Conjunto Nº 453/2004")
        If existeCursoFilho Then

            ' A fresh list, so the second course's matrix calls start from an empty one.
            Dim listaOidsCls2 As System.Collections.Generic.List(Of Double) = New System.Collections.Generic.List(Of Double)()

            'Disciplinas de Formação
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaOidsCls2, 0)
            'Obrigatórias por área de educação e formação
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaOidsCls2, 0)
            ' The sixth argument is smaller for this course: summed over the eleven calls it
            ' totals 393 here against 1707 for the first course, where disciplines 4 and 13 to 16
            ' pass 192 each instead of 45.
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaOidsCls2, 0)
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaOidsCls2, 0)
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaOidsCls2, 0)
            'Módulos
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, listaOidsCls2, 0)
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, listaOidsCls2, 0)
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaOidsCls2, 0)
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaOidsCls2, 0)
            'Disciplina Científica
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 65, 0, "Cientifica", "Ciências Aplicadas", 45, listaOidsCls2, 0)
            'Módulo Técnico
            CriaMatrizEDistribuicaoCurricular(idCursoFilho, 70, 0, "Cientifica", "Ciências Aplicadas", 21, listaOidsCls2, 0)
        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2012.319"
    End Function


End Class
End Namespace
