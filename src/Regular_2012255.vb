' Creates one new discipline and then two curricular plans, PCA A and PCA B, for the same course,
' and fills each plan's matrix with fifteen discipline rows. ChildRun calls the single course
' routine; Run hands pkEscola to the inherited MotherRun, and ChildRun ignores that argument.
' Matrix rows are added only when CriaCurriculosCEF returns True for their plan, so a False result
' for one plan skips its rows without affecting the other plan.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012255
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Curso_OperadorLogistica()
    End Sub

    'Operador/a de Logística
    Private Sub Curso_OperadorLogistica()
        ' Fixed keys for the two plans; each key goes both to CriaCurriculosCEF and to every
        ' matrix call of its block, which ties the rows to that plan. Regular_2012256 continues
        ' from 595 onward.
        Dim pkPcaA As Integer = 593
        Dim pkPcaB As Integer = 594

        ' Discipline 975 is created before both blocks, and the last row of each block refers to
        ' it.
        CriaDisciplina(975, "Relacionamento Interpessoal e Comunicação nas Organizações", "Rel. Int. Com. Org.", "R.C.", 1, True)

        'PCA A
        If CriaCurriculosCEF("Operador/a de Logística", "Comércio", 4, pkPcaA, 16, 341026, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' One empty list is shared by all fifteen calls of this block; nothing here adds to
            ' it, and PCA B gets its own list.
            Dim disciplinaPredecessora As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            ' Only disciplines 13 to 16 pass 21 as the third argument; every other row of both
            ' blocks passes 0.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaA, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaA, 65, 0, "Cientifica", "Ciências Aplicadas", 210, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 431, 0, "Cientifica", "Ciências Aplicadas", 123, disciplinaPredecessora, 0)

            ' The four technological rows carry 375, 250, 50 and 100, a total of 775, and PCA B
            ' repeats them unchanged.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 96, 0, "Tecnológica", "Tecnologias Específicas", 375, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 98, 0, "Tecnológica", "Tecnologias Específicas", 250, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 686, 0, "Tecnológica", "Tecnologias Específicas", 50, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 975, 0, "Tecnológica", "Tecnologias Específicas", 100, disciplinaPredecessora, 0)
        End If

        'PCA B
        If CriaCurriculosCEF("Operador/a de Logística", "Comércio", 4, pkPcaB, 17, 341026, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim disciplinaPredecessora As New List(Of Double)
            ' PCA B differs from PCA A only in the fifth argument of CriaCurriculosCEF (17 instead
            ' of 16) and in the smaller values of the sociocultural and scientific rows, for
            ' example 45 instead of 192 for discipline 4.
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaB, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaB, 65, 0, "Cientifica", "Ciências Aplicadas", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 431, 0, "Cientifica", "Ciências Aplicadas", 21, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaB, 96, 0, "Tecnológica", "Tecnologias Específicas", 375, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 98, 0, "Tecnológica", "Tecnologias Específicas", 250, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 686, 0, "Tecnológica", "Tecnologias Específicas", 50, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 975, 0, "Tecnológica", "Tecnologias Específicas", 100, disciplinaPredecessora, 0)
        End If

    End Sub

    Public Overrides Function Version() As String
        ' The version string is the class-name suffix with a dot after the first four digits.
        Return "2012.255"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run only forwards pkEscola to the inherited MotherRun.
        MotherRun(pkEscola)
    End Sub

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 9, 28, 17, 24, 00)
        End Get
    End Property


End Class
End Namespace
