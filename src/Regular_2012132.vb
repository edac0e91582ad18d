Namespace LorroTix
''' <summary>
''' Registers five maritime technological subjects (552 to 556) and five Marinheiro/a curricula (394
''' to 398). All five curricula use those subjects with the same hours.
''' </summary>
Friend Class Regular_2012132
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The subjects must exist before any matrix row refers to 552 to 556, so these calls stay
        ' ahead of the curriculum blocks.
        Me.CriaDisciplina(552, "Preparação para a Atividade Marítima", "P.A.M.", "PAM", 1, True)
        ' The third argument spells the initials with dots and the fourth repeats the same letters
        ' without them. The fifth (1) and sixth (True) are the same for all five subjects, so a
        ' sixth subject added here would follow that pattern. It would also need a row in each
        ' curriculum block below to appear in any curriculum.
        Me.CriaDisciplina(553, "Operações no Convés – Tarefas Básicas em Embarcações", "O.C.T.B.E.", "OCTBE", 1, True)
        Me.CriaDisciplina(554, "Operações no Convés – Tarefas de Média Complexidade em Embarcações", "O.C.T.M.C.E.", "OCTMCE", 1, True)
        Me.CriaDisciplina(555, "Operações na Ponte – Quartos de Navegação", "O.P.Q.N.", "OPQN", 1, True)
        Me.CriaDisciplina(556, "Operações Básicas em Máquinas Marítimas", "O.B.M.M.", "OBMM", 1, True)

        ' Matrix rows are added only when CriaCurriculosCEF returns True; on False the whole block
        ' is skipped. The fourth argument (394) must match the first argument of every call in the
        ' block. The hours passed for 394 add up to 2345, 875 of them technological.
        If Me.CriaCurriculosCEF("Marinheiro/a", "Marinheiro/a", 37, 394, 14, 840301, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' Each curriculum gets a new list, shared by all of its matrix calls. Anything the
            ' helper adds to it for one curriculum cannot reach the next.
            Dim vlsHorasDiretorTurma As New List(Of Double)

            'LINGUAS ESTRANGEIRAS
            Me.CriaMatrizEDistribuicaoCurricular(394, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS SOCIOCULTURAIS
            Me.CriaMatrizEDistribuicaoCurricular(394, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            ' Like subject 13 above, 14 to 16 pass 21 as the third argument in every Marinheiro/a
            ' curriculum. All other subjects pass 0.
            Me.CriaMatrizEDistribuicaoCurricular(394, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            ' The fourth and fifth arguments are literal component and area labels. Accents and
            ' spelling vary between them ("Cientifica" has no accent, "Tecnológica" does), so a
            ' changed or added row should copy the text exactly as the neighbouring rows pass it.
            Me.CriaMatrizEDistribuicaoCurricular(394, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(394, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            ' In 394 to 397, subject 71 is filed under "Línguas, Cultura e Comunicação". In 398
            ' the same subject is passed under "Cidadania e Sociedade", so the two are not
            ' interchangeable when copying rows between blocks.
            Me.CriaMatrizEDistribuicaoCurricular(394, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            ' Subject 72 appears in 394 to 397 only. The 398 block passes subject 340 in its
            ' place.
            Me.CriaMatrizEDistribuicaoCurricular(394, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, vlsHorasDiretorTurma, 0)
            ' Subject 73 gets 30 hours in every one of the five curricula. It is the only
            ' sociocultural row whose hours never change.
            Me.CriaMatrizEDistribuicaoCurricular(394, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, vlsHorasDiretorTurma, 0)
            ' Sociocultural subtotal for 394, including subject 4: 288 + 4 × 96 + 96 + 192 + 30 +
            ' 192 = 1182.
            Me.CriaMatrizEDistribuicaoCurricular(394, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS CIENTIFICAS
            Me.CriaMatrizEDistribuicaoCurricular(394, 65, 0, "Cientifica", "Ciências Aplicadas", 190, vlsHorasDiretorTurma, 0)
            ' Scientific subtotal for 394 is 190 + 98 = 288. With 1182 sociocultural and 875
            ' technological hours, this gives the block's stated total.
            Me.CriaMatrizEDistribuicaoCurricular(394, 66, 0, "Cientifica", "Ciências Aplicadas", 98, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS TECNOLOGICAS
            Me.CriaMatrizEDistribuicaoCurricular(394, 552, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            ' The technological hours are identical in all five curricula: 125 + 150 + 125 + 225 +
            ' 250 = 875. Changing one here without the others makes the curricula diverge.
            Me.CriaMatrizEDistribuicaoCurricular(394, 553, 0, "Tecnológica", "Tecnologias Específicas", 150, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(394, 554, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(394, 555, 0, "Tecnológica", "Tecnologias Específicas", 225, vlsHorasDiretorTurma, 0)
            ' The last argument is 0 in every matrix call of all five curricula, and the third
            ' argument is 0 for every technological row.
            Me.CriaMatrizEDistribuicaoCurricular(394, 556, 0, "Tecnológica", "Tecnologias Específicas", 250, vlsHorasDiretorTurma, 0)

        End If

        ' 395 has the same subjects as 394 but a different fifth argument (15) and fewer hours:
        ' 1445 in total, 875 technological.
        If Me.CriaCurriculosCEF("Marinheiro/a", "Marinheiro/a", 37, 395, 15, 840301, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' Because the list is declared inside the If block, its name is scoped to that block.
            ' Each curriculum can therefore reuse the name vlsHorasDiretorTurma without a clash,
            ' and no block can touch another block's list.
            Dim vlsHorasDiretorTurma As New List(Of Double)

            'LINGUAS ESTRANGEIRAS
            Me.CriaMatrizEDistribuicaoCurricular(395, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS SOCIOCULTURAIS
            Me.CriaMatrizEDistribuicaoCurricular(395, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)
            ' In 395 most sociocultural rows drop to 45 hours. Subjects 4 and 72 keep 90 each, and
            ' 73 keeps its 30.
            Me.CriaMatrizEDistribuicaoCurricular(395, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(395, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(395, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(395, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(395, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(395, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, vlsHorasDiretorTurma, 0)
            ' Sociocultural subtotal for 395: 90 + 4 × 45 + 45 + 90 + 30 + 45 = 480.
            Me.CriaMatrizEDistribuicaoCurricular(395, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS CIENTIFICAS
            Me.CriaMatrizEDistribuicaoCurricular(395, 65, 0, "Cientifica", "Ciências Aplicadas", 45, vlsHorasDiretorTurma, 0)
            ' Scientific subtotal for 395 is 45 + 45 = 90. So 480 + 90 + 875 = 1445, and the
            ' technological rows make up more than half of this curriculum.
            Me.CriaMatrizEDistribuicaoCurricular(395, 66, 0, "Cientifica", "Ciências Aplicadas", 45, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS TECNOLOGICAS
            Me.CriaMatrizEDistribuicaoCurricular(395, 552, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(395, 553, 0, "Tecnológica", "Tecnologias Específicas", 150, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(395, 554, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(395, 555, 0, "Tecnológica", "Tecnologias Específicas", 225, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(395, 556, 0, "Tecnológica", "Tecnologias Específicas", 250, vlsHorasDiretorTurma, 0)

        End If

        ' 396 uses subject 431 in place of 66 in the scientific group. Its hours add up to 2582.
        If Me.CriaCurriculosCEF("Marinheiro/a", "Marinheiro/a", 37, 396, 16, 840301, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            Dim vlsHorasDiretorTurma As New List(Of Double)

            'LINGUAS ESTRANGEIRAS
            Me.CriaMatrizEDistribuicaoCurricular(396, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS SOCIOCULTURAIS
            Me.CriaMatrizEDistribuicaoCurricular(396, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, vlsHorasDiretorTurma, 0)
            ' In 396, subjects 13 to 16 get 192 hours each, twice the 96 they get in 394 and 398.
            Me.CriaMatrizEDistribuicaoCurricular(396, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(396, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(396, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(396, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(396, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(396, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, vlsHorasDiretorTurma, 0)
            ' Sociocultural subtotal for 396: 192 + 4 × 192 + 96 + 192 + 30 + 96 = 1374, the
            ' largest of the five.
            Me.CriaMatrizEDistribuicaoCurricular(396, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS CIENTIFICAS
            Me.CriaMatrizEDistribuicaoCurricular(396, 65, 0, "Cientifica", "Ciências Aplicadas", 210, vlsHorasDiretorTurma, 0)
            ' Scientific subtotal for 396 is 210 + 123 = 333. Then 1374 + 333 + 875 = 2582, the
            ' stated total.
            Me.CriaMatrizEDistribuicaoCurricular(396, 431, 0, "Cientifica", "Ciências Aplicadas", 123, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS TECNOLOGICAS
            Me.CriaMatrizEDistribuicaoCurricular(396, 552, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(396, 553, 0, "Tecnológica", "Tecnologias Específicas", 150, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(396, 554, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(396, 555, 0, "Tecnológica", "Tecnologias Específicas", 225, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(396, 556, 0, "Tecnológica", "Tecnologias Específicas", 250, vlsHorasDiretorTurma, 0)

        End If

        ' 397 has the same subject set as 396, with hours adding up to 1268.
        If Me.CriaCurriculosCEF("Marinheiro/a", "Marinheiro/a", 37, 397, 17, 840301, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' The fifth argument of CriaCurriculosCEF is 14, 15, 16, 17 and 27 across the five
            ' blocks. The first three text and number arguments, the sixth (840301) and the last
            ' text are the same in all five calls.
            Dim vlsHorasDiretorTurma As New List(Of Double)

            'LINGUAS ESTRANGEIRAS
            Me.CriaMatrizEDistribuicaoCurricular(397, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS SOCIOCULTURAIS
            Me.CriaMatrizEDistribuicaoCurricular(397, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)
            ' 397 has the smallest sociocultural load. Subjects 71 and 72 get 21 hours each, and
            ' 73 and 20 get 30 each.
            Me.CriaMatrizEDistribuicaoCurricular(397, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(397, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(397, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(397, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(397, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(397, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, vlsHorasDiretorTurma, 0)
            ' Sociocultural subtotal for 397: 45 + 4 × 45 + 21 + 21 + 30 + 30 = 327.
            Me.CriaMatrizEDistribuicaoCurricular(397, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS CIENTIFICAS
            Me.CriaMatrizEDistribuicaoCurricular(397, 65, 0, "Cientifica", "Ciências Aplicadas", 45, vlsHorasDiretorTurma, 0)
            ' Scientific subtotal for 397 is 45 + 21 = 66. So 327 + 66 + 875 = 1268, and the 875
            ' technological hours are about 69 per cent of it.
            Me.CriaMatrizEDistribuicaoCurricular(397, 431, 0, "Cientifica", "Ciências Aplicadas", 21, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS TECNOLOGICAS
            Me.CriaMatrizEDistribuicaoCurricular(397, 552, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(397, 553, 0, "Tecnológica", "Tecnologias Específicas", 150, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(397, 554, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(397, 555, 0, "Tecnológica", "Tecnologias Específicas", 225, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(397, 556, 0, "Tecnológica", "Tecnologias Específicas", 250, vlsHorasDiretorTurma, 0)

        End If

        ' 398 passes 2 as the seventh argument where the others pass 1. Subject 168 replaces 4 and
        ' 340 replaces 72. Its hours add up to 1703.
        If Me.CriaCurriculosCEF("Marinheiro/a", "Marinheiro/a", 37, 398, 27, 840301, 2, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' 398 is the only block whose subject list differs in the sociocultural group: 168
            ' takes the first row and 340 is added. Rows 13 to 16 still carry 21 as their third
            ' argument.
            Dim vlsHorasDiretorTurma As New List(Of Double)

            'LINGUAS ESTRANGEIRAS
            Me.CriaMatrizEDistribuicaoCurricular(398, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS SOCIOCULTURAIS
            Me.CriaMatrizEDistribuicaoCurricular(398, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(398, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(398, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(398, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, vlsHorasDiretorTurma, 0)
            ' Subject 340 comes before 71 here, and both are filed under "Cidadania e Sociedade"
            ' with 21 hours each.
            Me.CriaMatrizEDistribuicaoCurricular(398, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(398, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(398, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, vlsHorasDiretorTurma, 0)
            ' Sociocultural subtotal for 398: 192 + 4 × 96 + 21 + 21 + 30 + 90 = 738.
            Me.CriaMatrizEDistribuicaoCurricular(398, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS CIENTIFICAS
            Me.CriaMatrizEDistribuicaoCurricular(398, 65, 0, "Cientifica", "Ciências Aplicadas", 45, vlsHorasDiretorTurma, 0)
            ' Scientific subtotal for 398 is 45 + 45 = 90. Then 738 + 90 + 875 = 1703, the stated
            ' total.
            Me.CriaMatrizEDistribuicaoCurricular(398, 431, 0, "Cientifica", "Ciências Aplicadas", 45, vlsHorasDiretorTurma, 0)

            'DISCIPLINAS TECNOLOGICAS
            Me.CriaMatrizEDistribuicaoCurricular(398, 552, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(398, 553, 0, "Tecnológica", "Tecnologias Específicas", 150, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(398, 554, 0, "Tecnológica", "Tecnologias Específicas", 125, vlsHorasDiretorTurma, 0)
            Me.CriaMatrizEDistribuicaoCurricular(398, 555, 0, "Tecnológica", "Tecnologias Específicas", 225, vlsHorasDiretorTurma, 0)
            ' These five rows are the same in every block: the same subjects, the same group
            ' labels and the same hours. Only the curriculum id in the first argument changes.
            Me.CriaMatrizEDistribuicaoCurricular(398, 556, 0, "Tecnológica", "Tecnologias Específicas", 250, vlsHorasDiretorTurma, 0)

        End If

    End Sub

    ''' <summary>
    ''' The returned string is the class-name digits with a dot after the first four ("2012132"
    ''' becomes "2012.132"). A renamed or copied step would need both kept in step by hand.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.132"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            ' Every call returns the same BdItem member, so this step is always tagged for the
            ' regular database whatever school id Run receives.
            Return InovarMais.Core.Shared.BdItem.regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A new Date is built from constant parts on each read. The value is therefore fixed
            ' and does not reflect when the step runs.
            Return New Date(2013, 12, 3, 18, 10, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run is the IUpdateBD entry point and hands over to the inherited MotherRun. The curriculum
    ''' work of this step is in ChildRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' The school id is passed on unchanged. Run itself adds nothing before or after the
        ' inherited call.
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
