' Creates four new disciplines and four curricular plans, PCA A and PCA B, for the courses
' "Acompanhante de Crianças" and "Eletromecânico/a de Manutenção Industrial". ChildRun calls the
' two course routines in that order. Each routine first creates the disciplines its plans use,
' then calls CriaCurriculosCEF for each plan. Only when that call returns True does it add fifteen
' matrix and distribution rows under the plan's key. Run forwards pkEscola to the inherited
' MotherRun, and ChildRun does not use it.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012256
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The childcare course runs first, then the electromechanical one; a False result for any
        ' plan skips only that plan's rows.
        Curso_AcompanhanteCriancas()
        Curso_Eletromecanico()

    End Sub

    'Acompanhante de Criancas
    Private Sub Curso_AcompanhanteCriancas()
        ' Keys 595 and 596 continue after 593 and 594 used by Regular_2012255, and 597 and 598
        ' follow for the second course; each key is passed to CriaCurriculosCEF and to every
        ' matrix call of its block.
        Dim pkPcaA As Integer = 595
        Dim pkPcaB As Integer = 596

        ' Disciplines 976 to 978 are created here, and each appears in the technological rows of
        ' both plans below; discipline 588 is used there too but is not created in this file.
        CriaDisciplina(976, "Expressão corporal dramática e musical", "Exp. corp. dram. mus.", "E.C.D.M.", 1, True)
        CriaDisciplina(977, "Psicologia do Desenvolvimento Infantil", "Psi. Des. Inf.", "P.D.I.", 1, True)
        CriaDisciplina(978, "Noções básicas de saúde", "Noções bás. saúde", "N.B.S.", 1, True)

        'PCA A
        If CriaCurriculosCEF("Acompanhante de Crianças", "Serviços de Apoio a Crianças e Jovens", 36, pkPcaA, 16, 761174, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' A fresh empty list per block is passed unchanged to all fifteen calls; nothing here
            ' adds predecessor entries.
            Dim disciplinaPredecessora As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            ' As in the other blocks, only disciplines 13 to 16 pass 21 as the third argument.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaA, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaA, 65, 0, "Cientifica", "Ciências Aplicadas", 210, disciplinaPredecessora, 0)
            ' Discipline 70 takes the second scientific slot here, where the other two courses of
            ' these migrations use 431; the values stay 123 in PCA A and 21 in PCA B.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 70, 0, "Cientifica", "Ciências Aplicadas", 123, disciplinaPredecessora, 0)

            ' The technological values 200, 175, 225 and 250 add up to 850 and are repeated
            ' unchanged in PCA B.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 976, 0, "Tecnológica", "Tecnologias Específicas", 200, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 588, 0, "Tecnológica", "Tecnologias Específicas", 175, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 977, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 978, 0, "Tecnológica", "Tecnologias Específicas", 250, disciplinaPredecessora, 0)
        End If

        'PCA B
        If CriaCurriculosCEF("Acompanhante de Crianças", "Serviços de Apoio a Crianças e Jovens", 36, pkPcaB, 17, 761174, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim disciplinaPredecessora As New List(Of Double)
            ' PCA B passes 17 instead of 16 as the fifth argument of CriaCurriculosCEF and lowers
            ' the sociocultural and scientific values, for example 192 to 45 for disciplines 4 and
            ' 13 to 16, and 96 to 30 for discipline 20.
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaB, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinaPredecessora, 0)
            ' Discipline 73 keeps 30 in both plans; it is the only sociocultural row whose value
            ' does not change.
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaB, 65, 0, "Cientifica", "Ciências Aplicadas", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 70, 0, "Cientifica", "Ciências Aplicadas", 21, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaB, 976, 0, "Tecnológica", "Tecnologias Específicas", 200, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 588, 0, "Tecnológica", "Tecnologias Específicas", 175, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 977, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinaPredecessora, 0)
            ' Rows are added in the same order as in PCA A, so both plans list identical
            ' disciplines.
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 978, 0, "Tecnológica", "Tecnologias Específicas", 250, disciplinaPredecessora, 0)
        End If
    End Sub

    Private Sub Curso_Eletromecanico()
        Dim pkPcaA As Integer = 597
        Dim pkPcaB As Integer = 598

        ' Discipline 979 is the only new one for this course and is created before both plans,
        ' which list it as their last technological row; 517, 568 and 569 are used without being
        ' created here.
        CriaDisciplina(979, "Manutenção de equipamentos eletromecânicos", "Man. Equip. Eletrom.", "M.E.E.", 1, True)

        'PCA A 
        If CriaCurriculosCEF("Eletromecânico/a de Manutenção Industrial", "Metalurgica e Metalomecânica", 11, pkPcaA, 16, 521057, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim disciplinaPredecessora As New List(Of Double)
            ' The eleven sociocultural and scientific rows repeat the values used for the
            ' childcare course and in Regular_2012255, and differ from the childcare course only
            ' in using discipline 431 instead of 70.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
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

            ' The technological values 325, 200, 200 and 125 total 850, the same total as the
            ' childcare course, and are unchanged in PCA B.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 517, 0, "Tecnológica", "Tecnologias Específicas", 325, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 568, 0, "Tecnológica", "Tecnologias Específicas", 200, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 569, 0, "Tecnológica", "Tecnologias Específicas", 200, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 979, 0, "Tecnológica", "Tecnologias Específicas", 125, disciplinaPredecessora, 0)
        End If

        'PCA B
        If CriaCurriculosCEF("Eletromecânico/a de Manutenção Industrial", "Metalurgica e Metalomecânica", 11, pkPcaB, 17, 521057, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' This is a separate empty list from the PCA A block; when CriaCurriculosCEF returns
            ' False for PCA B, none of these fifteen rows are added, whatever happened to PCA A.
            Dim disciplinaPredecessora As New List(Of Double)
            ' The eleven non-technological rows of PCA B use the same reduced values as the
            ' childcare PCA B, with 45 for disciplines 4, 13 to 16 and 65.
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

            CriaMatrizEDistribuicaoCurricular(pkPcaB, 517, 0, "Tecnológica", "Tecnologias Específicas", 325, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 568, 0, "Tecnológica", "Tecnologias Específicas", 200, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 569, 0, "Tecnológica", "Tecnologias Específicas", 200, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 979, 0, "Tecnológica", "Tecnologias Específicas", 125, disciplinaPredecessora, 0)
        End If
    End Sub

    Public Overrides Function Version() As String
        ' Version returns the class-name suffix with a dot after the first four digits.
        Return "2012.256"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Forwards pkEscola to the inherited MotherRun.
        MotherRun(pkEscola)
    End Sub

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 9, 29, 17, 24, 00)
        End Get
    End Property


End Class
End Namespace
