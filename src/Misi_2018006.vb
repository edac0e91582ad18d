' Registers a batch of UFCD entries by calling the inherited CriaUFCD once for each pair of unit
' and referential. IUpdateBD exposes the target database (Bd), a fixed timestamp and Run. Run
' passes the school key to the inherited MotherRun, and ChildRun carries this update's own steps
' without reading that key. Each call fixes the referential, its area code and area name together,
' so one unit code can appear under several referentials.
Namespace LorroTix
Class Misi_2018006
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 8, 1, 18, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Every call uses the same argument order: unit code, unit title, a numeric value (25 or 50
    ''' here), referential code, area code, area name, referential name and a final number, which is
    ''' 4 for this whole batch. The area code is always the first three digits of the referential
    ''' code, e.g. "813353" gives "813".
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'NOVAS UFCD

        'Desporto
        CriaUFCD("7273", "Qualidade de serviços e satisfação dos clientes", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        ' ChrW(173) is the Unicode soft hyphen, so the stored title holds that invisible character
        ' between "bem" and "estar" instead of a plain hyphen.
        CriaUFCD("9523", "Técnicas de relaxação e bem" & ChrW(173) & "estar", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("8622", "Coaching e comunicação", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("9820", "Planeamento e gestão do orçamento familiar", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("9821", "Produtos financeiros básicos", 50, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("9822", "Poupança – conceitos básicos", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("9823", "Crédito e endividamento", 50, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("9824", "Funcionamento do sistema financeiro", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("9825", "Poupança e suas aplicações", 50, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("7250", "Ética e deontologia no desporto", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("4289", "O jogo", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("8628", "Metodologia das atividades body & mind", 50, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)
        CriaUFCD("7245", "Atividade física em populações especiais", 25, "813353", "813", "Desporto", "Técnico/a de Desporto", 4)

        'trabalho social/Orientação
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "762176", "762", "Trabalho Social e Orientação", "Animador/a Sociocultural", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "762176", "762", "Trabalho Social e Orientação", "Animador/a Sociocultural", 4)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "762176", "762", "Trabalho Social e Orientação", "Animador/a Sociocultural", 4)


    End Sub

    Public Overrides Function Version() As String
        Return "2018.006"
    End Function

End Class
End Namespace
