' Update step 2012.171 that creates three vocational disciplines, then five 'Vocacional'
' curriculum models under Despacho Normativo n.º 12/2014: keys 464 and 465 for 2º Ciclo, 466 to
' 468 for 3º Ciclo. Each model is a CriaCurriculoOficial call whose True result gates a run of
' CriaMatrizEDistribuicaoCurricular calls on the same key. Models of one cycle share disciplines
' and hours and differ in the third argument and in the length of the last array. In
' Regular_2012172 that same argument is built with one entry per D_NomeAnoEscolar row of a
' course's level.
Imports Inovarmais.Core.SQL
Imports Inovarmais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012171
    Inherits RegularHelper

    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' These are created before the models because the matrix lines reference 578, 579 and 580:
        ' 578 appears only in 464 and 465, 580 only in 466 to 468, and 579 in all five.
        Me.CriaDisciplina(578, "Competências Pessoais e Sociais", "C.P.S.", "CPS", 1, True)
        Me.CriaDisciplina(579, "Orientação Escolar e Vocacional", "O.E.V.", "OEV", 1, True)
        Me.CriaDisciplina(580, "Competências Pessoais e Sociais/Cidadania e Empregabilidade", "O.E.V.C.E.", "OEVCE", 1, True)

        'Criar modelos:
        If Me.CriaCurriculoOficial("Vocacional - 2º Ciclo", "Despacho Normativo n.º 12/2014", 28, 2, 464, True, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(464, 168, 0, "Geral", "", 110, {110}, 0)
            ' In 464 each last array is one entry equal to the hours argument, so {110} sits
            ' beside 110, {65} beside 65 and so on.
            Me.CriaMatrizEDistribuicaoCurricular(464, 5, 0, "Geral", "", 110, {110}, 0)
            ' Discipline 13 carries 21 as the third argument here; in the 3º Ciclo models it
            ' appears again with 22 under Complementar, so that argument tells the two lines
            ' apart.
            Me.CriaMatrizEDistribuicaoCurricular(464, 13, 21, "Geral", "", 65, {65}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(464, 20, 0, "Geral", "", 65, {65}, 0)
            ' Disciplines 29, 30 and 31 get 130 each here, against 150 in the 3º Ciclo models.
            Me.CriaMatrizEDistribuicaoCurricular(464, 29, 0, "Complementar", "", 130, {130}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(464, 30, 0, "Complementar", "", 130, {130}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(464, 31, 0, "Complementar", "", 130, {130}, 0)
            ' Worked totals for this group: 578 at 80 plus 579 at 30 gives 110, while the 3º Ciclo
            ' models use 580 at 100 plus 579 at 30, giving 130.
            Me.CriaMatrizEDistribuicaoCurricular(464, 578, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 80, {80}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(464, 579, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 30, {30}, 0)
        End If

        ' Same name and legal basis as 464, with third argument 30 and key 465; the hours are
        ' identical, but each last array is two zeros.
        If Me.CriaCurriculoOficial("Vocacional - 2º Ciclo", "Despacho Normativo n.º 12/2014", 30, 2, 465, True, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(465, 168, 0, "Geral", "", 110, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(465, 5, 0, "Geral", "", 110, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(465, 13, 21, "Geral", "", 65, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(465, 20, 0, "Geral", "", 65, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(465, 29, 0, "Complementar", "", 130, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(465, 30, 0, "Complementar", "", 130, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(465, 31, 0, "Complementar", "", 130, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(465, 578, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 80, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(465, 579, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 30, {0, 0}, 0)
        End If

        ' Follows the 464 pattern with single-entry arrays, but raises the Complementar hours to
        ' 150 and adds disciplines 13 to 16 with 22 as the third argument.
        If Me.CriaCurriculoOficial("Vocacional - 3º Ciclo", "Despacho Normativo n.º 12/2014", 29, 2, 466, True, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(466, 168, 0, "Geral", "", 110, {110}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 5, 0, "Geral", "", 110, {110}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 13, 21, "Geral", "", 65, {65}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 20, 0, "Geral", "", 65, {65}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 29, 0, "Complementar", "", 150, {150}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 30, 0, "Complementar", "", 150, {150}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 31, 0, "Complementar", "", 150, {150}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 13, 22, "Complementar", "", 150, {150}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 14, 22, "Complementar", "", 150, {150}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 15, 22, "Complementar", "", 150, {150}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 16, 22, "Complementar", "", 150, {150}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(466, 580, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 100, {100}, 0)
            ' 579 keeps 30 hours in every model; only its partner discipline changes between
            ' cycles.
            Me.CriaMatrizEDistribuicaoCurricular(466, 579, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 30, {30}, 0)
        End If

        ' Copy of 466 under third argument 31 and key 467, with every last array replaced by two
        ' zeros.
        If Me.CriaCurriculoOficial("Vocacional - 3º Ciclo", "Despacho Normativo n.º 12/2014", 31, 2, 467, True, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(467, 168, 0, "Geral", "", 110, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 5, 0, "Geral", "", 110, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 13, 21, "Geral", "", 65, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 20, 0, "Geral", "", 65, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 29, 0, "Complementar", "", 150, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 30, 0, "Complementar", "", 150, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 31, 0, "Complementar", "", 150, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 13, 22, "Complementar", "", 150, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 14, 22, "Complementar", "", 150, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 15, 22, "Complementar", "", 150, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 16, 22, "Complementar", "", 150, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 580, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 100, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(467, 579, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 30, {0, 0}, 0)
        End If

        ' Copy of 466 under third argument 32 and key 468, with three-zero arrays, so across 466
        ' to 468 the array length goes 1, 2, 3.
        If Me.CriaCurriculoOficial("Vocacional - 3º Ciclo", "Despacho Normativo n.º 12/2014", 32, 2, 468, True, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(468, 168, 0, "Geral", "", 110, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 5, 0, "Geral", "", 110, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 13, 21, "Geral", "", 65, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 20, 0, "Geral", "", 65, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 29, 0, "Complementar", "", 150, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 30, 0, "Complementar", "", 150, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 31, 0, "Complementar", "", 150, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 13, 22, "Complementar", "", 150, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 14, 22, "Complementar", "", 150, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 15, 22, "Complementar", "", 150, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 16, 22, "Complementar", "", 150, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 580, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 100, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(468, 579, 0, "Desenvolvimento Pessoal e Social/Mediação Escolar", "", 30, {0, 0, 0}, 0)
        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2012.171"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return #7/22/2014 3:37 PM#
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
