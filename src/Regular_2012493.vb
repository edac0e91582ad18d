' Update step for the regular database that adds two CEF courses, each in two variants, and fills
' in the curriculum matrix for every variant that gets created. ChildRun calls one private
' procedure per course. Each procedure calls CriaCurriculosCEF_UC with a fixed new key, and only
' when it returns True does it run fourteen CriaMatrizEDistribuicaoCurricular calls against that
' same key. The two procedures differ only in area, course name and keys. The official course 541,
' the dispatch text, the discipline list and every load value are the same.
Imports LorroTix
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012493 'ex: Regular_2012204
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Propriedades"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BdRegular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.493"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 08, 13, 17, 20, 0)
        End Get
    End Property
#End Region

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola) ' não apagar esta instrução
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The two courses are independent of each other. The order only decides whether keys
        ' 9143–9144 or 9145–9146 are created first.
        CriarNovoCursoCEF_Pasteleiro()
        CriarNovoCursoCEF_OperadorProducaoAgropecuaria()
    End Sub

    ''' <summary>
    ''' Builds the first course under keys 9143 and 9144. The second variant is attempted even if
    ''' the first creation returns False, since the two If blocks do not depend on each other.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_Pasteleiro()
        Dim area As String = "Indústrias Alimentares"
        Dim nomeCurso As String = "Pasteleiro/a - Padeiro/a"
        Dim fkCursoOficial As Integer = 541
        ' Fixed primary key for the new course. It is reassigned to 9144 below, so the matrix
        ' calls for this variant must stay above that reassignment to point at the right course.
        Dim pkNovoCurso As Integer = 9143
        Dim despacho As String = "Despacho Conjunto Nº 453/2004"

        ' The matrix is built only when the curriculum creation reports True. On False the block
        ' is skipped and nothing more is written for this key. The fifth argument is 16 here and
        ' 17 for the second variant.
        If (Me.CriaCurriculosCEF_UC(area, nomeCurso, fkCursoOficial, pkNovoCurso, 16, 0, 1, 0, True, despacho)) Then
            ' A new empty list is created for each variant and handed to every matrix call of that
            ' variant, so nothing in it carries over to the other key.
            Dim disciplinas As New List(Of Double)
            'MATRIZ CURRICULAR 
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            ' Each call passes one discipline key with its group, subgroup and load value. In this
            ' variant the load values sum to 2283: 8×192 + 96 = 1632 in Línguas, Cultura e
            ' Comunicação, 192 + 30 + 96 = 318 in Cidadania e Sociedade, and 210 + 123 = 333 in
            ' Ciências Aplicadas.
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            ' Disciplines 13 to 16 are the only ones given 21 as third argument; all others pass
            ' 0.
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, disciplinas, 0)
            ' Only these last two calls use the Cientifica group.
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 210, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 31, 0, "Cientifica", "Ciências Aplicadas", 123, disciplinas, 0)
        End If

        ' Reusing the variables keeps the same area, name and dispatch for the second variant;
        ' only the key and the fifth argument change.
        pkNovoCurso = 9144
        If (Me.CriaCurriculosCEF_UC(area, nomeCurso, fkCursoOficial, pkNovoCurso, 17, 0, 1, 0, True, despacho)) Then
            Dim disciplinas As New List(Of Double)
            'MATRIZ CURRICULAR 
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            ' Same fourteen disciplines and arguments as the first variant except the load values,
            ' which sum to 528 here: 8×45 + 21 = 381, 21 + 30 + 30 = 81, and 45 + 21 = 66.
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, disciplinas, 0)
            ' Discipline 73 keeps 30 in both variants; it is the only load value that does not
            ' shrink.
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 31, 0, "Cientifica", "Ciências Aplicadas", 21, disciplinas, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same structure and values as the pastry course, with keys 9145 and 9146. A matrix change
    ''' made in only one of the two procedures makes the courses differ.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_OperadorProducaoAgropecuaria()
        Dim area As String = "Produção Agrícola e Animal"
        Dim nomeCurso As String = "Operador/a de Produção Agropecuária"
        ' Both courses point to official course 541 and the same dispatch text, even though they
        ' belong to different areas.
        Dim fkCursoOficial As Integer = 541
        Dim pkNovoCurso As Integer = 9145
        Dim despacho As String = "Despacho Conjunto Nº 453/2004"

        ' Runs the fourteen matrix calls only on a True result, as in the pastry course, and its
        ' load values sum to 2283 as there.
        If (Me.CriaCurriculosCEF_UC(area, nomeCurso, fkCursoOficial, pkNovoCurso, 16, 0, 1, 0, True, despacho)) Then
            Dim disciplinas As New List(Of Double)
            'MATRIZ CURRICULAR 
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 210, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 31, 0, "Cientifica", "Ciências Aplicadas", 123, disciplinas, 0)
        End If

        ' The second variant is created with fifth argument 17, and its load values sum to 528 as
        ' for key 9144.
        pkNovoCurso = 9146
        If (Me.CriaCurriculosCEF_UC(area, nomeCurso, fkCursoOficial, pkNovoCurso, 17, 0, 1, 0, True, despacho)) Then
            Dim disciplinas As New List(Of Double)
            'MATRIZ CURRICULAR 
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinas, 0)
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, disciplinas, 0)
            ' Last call of the step. If CriaCurriculosCEF_UC returned False for 9146, nothing in
            ' this block runs and the step ends without further writes.
            Me.CriaMatrizEDistribuicaoCurricular(pkNovoCurso, 31, 0, "Cientifica", "Ciências Aplicadas", 21, disciplinas, 0)
        End If
    End Sub


End Class
End Namespace
