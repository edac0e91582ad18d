' Registers the unit list for a second course, passing CriaUFCD a unit code, a title, a 25 or 50
' value and five course and area arguments that are the same on every line. Its structure matches
' Misi_2020016. Bd, CreatedOn and Run meet IUpdateBD, Version and ChildRun override MisiHelper,
' and Run forwards the school key to the inherited MotherRun. The version tag and the creation
' stamp are what set it apart from the sibling update, and the instance keeps no state.
Namespace LorroTix
''' <summary>
''' Uses the same base class and interface pair as Misi_2020016. An update built this way needs all
''' five members, with Implements clauses on Bd, CreatedOn and Run.
''' </summary>
Friend Class Misi_2020018
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Returns BdItem.AGR, the same member Misi_2020016 returns, so both updates name one BdItem
    ''' target.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.AGR
        End Get
    End Property

    ''' <summary>
    ''' The tag mirrors the class name digits, here "2020.018", and returns the same literal on
    ''' every call.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2020.018"
    End Function

    ''' <summary>
    ''' Builds a fixed stamp fresh on each read. It is later than the stamp in Misi_2020016, so
    ''' sorting the two updates by CreatedOn places this one second.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 1, 15, 15, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Implements IUpdateBD.Run by forwarding pkEscola unchanged to MotherRun. The base class
    ''' decides what runs from there, including ChildRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Every call here ends with "761175", "761", "Serviços de Apoio a Crianças e Jovens",
    ''' "Técnico/a de Ação Educativa" and 4. As in the sibling class, the six-digit argument starts
    ''' with the three-digit one (761175 begins with 761). The final 4 matches the sibling's. Calls
    ''' run in source order.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Codes stay strings as in Misi_2020016. That keeps their exact text, including any
        ' leading zero.
        CriaUFCD("9631", "Ética e deontologia profissional no trabalho com crianças e jovens", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10648", "Ato educativo - contexto e intervenientes", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        ' Passes 50 as the third argument. This list uses 50 far more than the sibling: 19 of its
        ' 57 calls pass 50 and 38 pass 25, against 6 of 57 in Misi_2020016.
        CriaUFCD("10649", "Fundamentos de pedagogia", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10650", "Currículo e áreas de conteúdo educativo", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9639", "Atividades do quotidiano com crianças e jovens", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9634", "Respostas sociais e educativas para crianças e jovens", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10651", "Espaços socioeducativos", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10652", "Projeto de intervenção pedagógica", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        ' Together with the calls above and below, this forms a run of three consecutive 50 values
        ' (10652, 3282, 9649).
        CriaUFCD("3282", "Planificação de atividades pedagógicas e gestão do tempo", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9649", "Educação inclusiva e necessidades educativas específicas", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10653", "Literatura para a infância e juventude", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9851", "Técnicas de animação para crianças e jovens", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9852", "Cuidados básicos de higiene em crianças e jovens", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        ' ChrW(&HAD) inserts U+00AD, the Unicode soft hyphen, between the words. The title string
        ' therefore differs from one spelled with a visible dash.
        CriaUFCD("8854", "Prestação de cuidados humanos básicos " & ChrW(&HAD) & " alimentação", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9641", "Cuidados de saúde primários para crianças e jovens", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9636", "Segurança e prevenção de acidentes com crianças e jovens", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10654", "Crescimento e desenvolvimento na infância", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10655", "Crescimento e desenvolvimento na adolescência", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9632", "Sistema Nacional de Intervenção Precoce na Infância", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10656", "Linguagem plástica – elementos estruturantes", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10657", "Pintura e práticas de representação livre", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10658", "Recursos e materiais educativos", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10659", "Ficheiros de recursos educativos", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        ' Here ChrW(&HAD) sits between two words with no spaces around it, so U+00AD falls inside
        ' a single compound word. This string does not equal the same title typed with an ordinary
        ' hyphen.
        CriaUFCD("10660", "Atividades lúdico" & ChrW(&HAD) & "expressivas", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10661", "Técnicas de manipulação de formas animadas", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10662", "Dinâmica corporal", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10663", "Artes do espetáculo", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10664", "Instrumentos rítmicos", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9647", "Intervenção pedagógica com crianças e jovens com necessidades educativas específicas", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10665", "Realidade educativa portuguesa", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10666", "Educação de infância em Portugal", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("3287", "Planeamento e desenvolvimento de atividades de tempos livres", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9640", "Comportamentos disfuncionais na criança e no jovem", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("6557", "Rede Nacional de Cuidados de Saúde", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10667", "Gravidez, parto e recém nascido", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9633", "Enquadramento legal na proteção de crianças e jovens", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        ' Units 9182 to 9186 appear in consecutive code order, but the list as a whole is not
        ' sorted by code. Position in the list, not code value, sets the call order.
        CriaUFCD("9182", "Enquadramento legal e princípios éticos e deontológicos no exercício da atividade de ama", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9183", "Desenvolvimento da criança dos 0 aos 3 anos " & ChrW(&HAD) & " iniciação", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9184", "Saúde, nutrição, higiene, segurança, repouso e conforto da criança dos 0 aos 3 anos – regras básicas", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9185", "Cuidados de rotina diária e atividades promotoras do desenvolvimento da criança", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("9186", "Modelos familiares e formas de parentalidade", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10668", "Património cultural, artístico e artesanal", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10669", "Expressão plástica bidimensional", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10670", "Expressão plástica tridimensional", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("10671", "Tecnologia da imagem e comunicação visual", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("3279", "Expressão dramática, corporal, vocal e verbal", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("4285", "Música, som e meios técnicos", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("4647", "Liderança e trabalho em equipa", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        ' Units 7852 to 7855 and 8598 to 8600 repeat lines from Misi_2020016 with the same code,
        ' title and third argument. Only the five course arguments differ, and how CriaUFCD
        ' handles a code it has already seen is decided inside CriaUFCD.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        ' 10746 and 10759 are also shared with the sibling update, with the same titles and a
        ' third value of 25 in both.
        CriaUFCD("10746", "Segurança e Saúde no Trabalho – situações epidémicas/pandémicas", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
        ' Last call in ChildRun. Nothing follows it, so any later step for this course would have
        ' to be added after this line or come from the base class.
        CriaUFCD("10759", "Teletrabalho", 25, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)

    End Sub

End Class
End Namespace
