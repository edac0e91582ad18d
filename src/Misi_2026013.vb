Imports InovarMais.Core
Namespace LorroTix
''' <summary>
''' Registers five level 2 CEF courses in two stages. ChildRun first adds the Uc and PontosDeCredito
''' columns to Cursos_UFCD through CriaCampo. It then calls one private method per course. Each
''' course method keeps its area, course and level in locals and passes them unchanged to every
''' CriaUFCD call, so rows within a course differ only in code, title, hours and credits. The class
''' is reached through the IUpdateBD members Bd, CreatedOn and Run, plus the inherited Version and
''' ChildRun overrides.
''' </summary>
Class Misi_2026013
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            ' Misi_2026019 returns this same BdItem.Misi member, so both update steps here point
            ' at one database item.
            Return InovarMais.Core.Shared.BdItem.Misi
        End Get
    End Property

    ''' <summary>
    ''' The version string mirrors the digits of the class name, with a dot after the first four:
    ''' Misi_2026013 gives "2026.013", and Misi_2026019 follows the same pattern with "2026.019".
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.013"
    End Function

    ''' <summary>
    ''' A new value is built on every read with the six-argument Date constructor, so it carries
    ''' DateTimeKind.Unspecified and no time zone information.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' The leading zeros in 07 and 00 are ordinary decimal literals in Visual Basic, which
            ' writes octal only with the &O prefix, so they keep their plain decimal values.
            Return New Date(2026, 07, 28, 10, 00, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run does no work of its own. It hands pkEscola, exactly as received, to the inherited
    ''' MotherRun, and the course data this class contributes sits in ChildRun and the five methods
    ''' it calls.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The schema changes run first, so the Uc and PontosDeCredito columns already exist on
    ''' Cursos_UFCD before any unit below is created in this run.
    ''' </summary>
    Public Overloads Overrides Sub ChildRun(pkEscola As Integer)        
        ' Cria colunas para o UFCD
        CriaCampo("Uc", "Cursos_UFCD", "BIT NULL", "0")
        ' Credits are fractional, for example 2.25 for a 25-hour unit, so this column is FLOAT
        ' rather than an integer type.
        CriaCampo("PontosDeCredito", "Cursos_UFCD", "FLOAT NULL", "0")
        ' CEF
        CriarUcsCEF_Cozinheiro()
        ' The five course methods share no state. Each one sets its own area, course and level
        ' locally.
        CriarUcsCEF_OperadorInformatica()
        ' Eight of the restaurant/bar course's 27 units reuse codes the cook course has already
        ' passed just before it, under a different EFA code.
        CriarUcsCEF_EmpregadodeRestauranteBar()
        ' The electronics course shares eight codes with the IT course passed just before it:
        ' UC00033, UC00034, UC00240, UC00294, UC00639, UC00664, UC01989 and UC02822.
        CriarUcsCEF_OperadorEletronicaComputadores()
        ' Photography shares only two codes with the earlier courses, UC00034 and UC02140. Its
        ' other 28 codes appear nowhere else in this file.
        CriarUcsCEF_OperadorFotografia()
    End Sub

    ''' <summary>
    ''' Level 2 CEF cook course. The ED code is declared before the EFA code, but CriaUFCD takes the
    ''' EFA code first, so keep the argument order as written. The ED code 811 is the first three
    ''' characters of 811RA142.
    ''' </summary>
    Private Sub CriarUcsCEF_Cozinheiro()

        ' Curso de Nível 2 - Cozinheiro/a
        Dim codigoAreaED As String = "811"
        ' In all five courses the EFA code is the ED code followed by RA and three digits. For
        ' example, ED 811 pairs with 811RA142 here, and ED 523 pairs with 523RA127 for
        ' electronics.
        Dim codigoAreaEFA As String = "811RA142"
        ' This area string is character-for-character the same in the restaurant/bar course, which
        ' also uses ED 811.
        Dim areaEducacaoFormacao As String = "Hotelaria e Restauração"
        ' Compared with the restaurant/bar course, only this course name and the EFA code differ
        ' among the five locals. The ED code, area text and level are identical.
        Dim curso As String = "Cozinheiro/a"
        ' Level is 2 for all five courses in this step, against 4 for the single course in
        ' Misi_2026019.
        Dim nivel As Integer = 2
        ' UC00034 recurs in all five courses of this step. UC00039, UC00056, UC00379 and UC00596
        ' repeat in the restaurant/bar course. In every case the title and hours are identical and
        ' only the course arguments differ.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' The cook course passes 25 units, 16 of 50 hours and 9 of 25. That gives 800 + 225 = 1025
        ' hours and 72 + 20.25 = 92.25 credits in total.
        CriaUFCD("UC00039", "Implementar as normas de segurança e saúde no trabalho em hotelaria e restauração", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00056", "Implementar os requisitos do turismo acessível e inclusivo", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00379", "Comunicar em Língua Gestual Portuguesa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00596", "Implementar os princípios de nutrição e dietética", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' UC03538, UC03552 and UC03557 also appear in the restaurant/bar course with identical
        ' title and hours. When one copy changes, change the other as well.
        CriaUFCD("UC03538", "Preparar a produção de cozinha", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' Every unit from UC03539 to UC03551 is passed only by the cook course. The restaurant/bar
        ' list takes UC03538, UC03552 and UC03557 from this range and none in between.
        CriaUFCD("UC03539", "Preparar e conservar géneros alimentícios", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' UC03540 is one of six 25-hour units in the UC03538 to UC03557 run. The other fourteen in
        ' that run are 50 hours.
        CriaUFCD("UC03540", "Confecionar fundos de cozinha, molhos base e derivados", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' Credits follow hours at 0.09 per hour: 50 hours gives 4.5 and 25 hours gives 2.25.
        CriaUFCD("UC03541", "Confecionar entradas líquidas", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03542", "Confecionar entradas sólidas quentes e frias", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03543", "Confecionar massas e ovos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03544", "Confecionar peixes e mariscos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03545", "Confecionar carnes, aves e caça", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03546", "Confecionar iguarias da cozinha tradicional Portuguesa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03547", "Confecionar pratos de cozinha alternativa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03548", "Executar serviços especiais de cozinha", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03549", "Confecionar bases de pastelaria", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03550", "Confecionar pastelaria e doçaria tradicional portuguesa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03551", "Confecionar pastelaria de sobremesa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03552", "Implementar as normas de higiene e segurança alimentar em hotelaria e restauração", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' The restaurant/bar course has a parallel unit, UC03571, for technical sheets. It is a
        ' separate code, not a shared one, so editing this title does not touch that row.
        CriaUFCD("UC03553", "Calcular e preencher fichas técnicas de cozinha", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' The restaurant/bar course pairs this English unit with its own UC03573, and pairs
        ' UC03555 with UC03574. Similar titles here never mean shared codes.
        CriaUFCD("UC03554", "Interagir em inglês no serviço de cozinha", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' English and other foreign languages are separate units with their own codes, each 50
        ' hours.
        CriaUFCD("UC03555", "Interagir em língua estrangeira no serviço de cozinha", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' The matching emergency unit in the restaurant/bar course is UC03575, a different code
        ' that is also 25 hours.
        CriaUFCD("UC03556", "Atuar em situações de emergência no serviço de cozinha", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' This title, including the double space before "restaurante/bar", is repeated exactly in
        ' the restaurant/bar copy of UC03557, so the two calls pass identical text.
        CriaUFCD("UC03557", "Adotar práticas de gestão da qualidade no serviço de cozinha e  restaurante/bar", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)

    End Sub

    ''' <summary>
    ''' Level 2 CEF IT operator course, area 481 with EFA code 481RA115. As in every course of this
    ''' step, units are listed in ascending code order, which keeps a repeated code within one
    ''' course easy to spot.
    ''' </summary>
    Private Sub CriarUcsCEF_OperadorInformatica()

        ' Curso de Nível 2 - Operador/a de Informática
        Dim codigoAreaED As String = "481"
        ' The ED part 481 is also used by the level 4 software course in Misi_2026019, whose EFA
        ' code is 481RA116 rather than 481RA115.
        Dim codigoAreaEFA As String = "481RA115"
        ' The same area string is passed by the level 4 software course, so the two courses differ
        ' in EFA code, course name and level but not in area.
        Dim areaEducacaoFormacao As String = "Ciências Informáticas"
        Dim curso As String = "Operador/a de Informática"
        Dim nivel As Integer = 2
        ' UC00033, UC00034, UC00240, UC00294, UC00639 and UC00664 also appear in the electronics
        ' course with the same title and hours.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' The IT course passes 29 units, 11 of 50 hours and 18 of 25. That gives 550 + 450 = 1000
        ' hours and 49.5 + 40.5 = 90 credits.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00240", "Diagnosticar e reparar avarias nos equipamentos informáticos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00294", "Utilizar aplicações digitais de produtividade, colaboração e comunicação", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' Each course in this step has its own sector safety unit under a distinct code: UC00039
        ' for hotel and restaurant, UC00616 here, UC00676 for electronics and UC02609 for
        ' photography. Of these, UC00616 is passed again by the level 4 course.
        CriaUFCD("UC00616", "Implementar as normas de segurança e saúde no trabalho no setor de Informática", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00639", "Orçamentar intervenções técnicas", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00664", "Criar bases de dados NoSQL", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' The electronics course has a related data unit, UC03114. It is a different code at 25
        ' hours, while UC00892 here is 50 hours.
        CriaUFCD("UC00892", "Organizar informação e tratar dados de apoio à gestão", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' UC01989 and UC01990 are created again for the level 4 software course, with the same
        ' hours, in Misi_2026019.
        CriaUFCD("UC01989", "Montar, instalar e manter equipamentos informáticos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC01990", "Instalar, configurar e atualizar software complementar aos sistemas operativos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' UC02140 is shared with the photography course, at 25 hours in both.
        CriaUFCD("UC02140", "Editar imagens bitmap", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' UC02629 and UC02815 are two separate 50-hour operating system units. The level 4 course
        ' uses neither and passes its own UC02829.
        CriaUFCD("UC02629", "Instalar e configurar sistemas operativos para ambientes em rede", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02634", "Criar páginas para a web em hipertexto", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02646", "Desenvolver aplicações móveis (no-code)", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02651", "Construir estilos em CSS (Cascadin Style Sheets)", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02815", "Instalar e configurar sistemas operativos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02816", "Simular a instalação e configuração de redes", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' UC02817 and UC02823 are the two codes from the UC02815 to UC02828 run that Misi_2026019
        ' passes again, each at 25 hours.
        CriaUFCD("UC02817", "Instalar e interligar redes", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02818", "Configurar parâmetros de segurança e de monitorização na rede", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02819", "Criar um website com recurso a um Sistema de Gestão de Conteúdos (CMS)", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02820", "Criar uma base de dados relacionais num Sistema de Gestão de Bases de Dados (SGBD)", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02821", "Criar aplicações em ambientes de programação por blocos (no-code)", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02822", "Implementar práticas de segurança, de privacidade e de atribuição dos direitos de autor", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02823", "Produzir relatórios e documentos técnicos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' This no-code unit is distinct from the level 4 "Programar artefactos tangíveis", which
        ' uses its own code, UC02842.
        CriaUFCD("UC02824", "Programar artefactos tangíveis em ambientes de programação por blocos (no-code)", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' Likewise, the level 4 AI unit is UC00623, not this UC02825, even though both titles
        ' start the same way.
        CriaUFCD("UC02825", "Programar com sistemas de inteligência artificial (no-code)", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02826", "Programar com ambientes que integram realidade virtual (no-code)", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02827", "Captar e editar vídeo", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02828", "Modelar objetos em 3D", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)

    End Sub

    ''' <summary>
    ''' Level 2 restaurant/bar course. It uses the same ED area 811 as the cook course but its own
    ''' EFA code, 811RA143, so the shared unit codes are written under a different course.
    ''' </summary>
    Private Sub CriarUcsCEF_EmpregadodeRestauranteBar()

        ' Curso de Nível 2 - Empregado/a de Restaurante/Bar
        Dim codigoAreaED As String = "811"
        Dim codigoAreaEFA As String = "811RA143"
        Dim areaEducacaoFormacao As String = "Hotelaria e Restauração"
        Dim curso As String = "Empregado/a de Restaurante/Bar"
        ' The restaurant/bar course passes 27 units, 13 of 50 hours and 14 of 25. That gives 650 +
        ' 350 = 1000 hours and 58.5 + 31.5 = 90 credits.
        Dim nivel As Integer = 2
        ' This block of shared units matches the opening of the cook course, with the same code,
        ' title, hours and credits.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00039", "Implementar as normas de segurança e saúde no trabalho em hotelaria e restauração", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00056", "Implementar os requisitos do turismo acessível e inclusivo", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00379", "Comunicar em Língua Gestual Portuguesa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00596", "Implementar os princípios de nutrição e dietética", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' UC02000 sits between the shared hospitality units and the shared cook units only because
        ' the list is sorted by code. No other course in this document passes it.
        CriaUFCD("UC02000", "Preparar e executar o serviço de restaurante/bar", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03538", "Preparar a produção de cozinha", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03552", "Implementar as normas de higiene e segurança alimentar em hotelaria e restauração", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03557", "Adotar práticas de gestão da qualidade no serviço de cozinha e  restaurante/bar", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' From UC03558 to UC03575 the codes run without a gap, 18 units in a row, and this course
        ' is the only one to pass any of them.
        CriaUFCD("UC03558", "Organizar o serviço de restaurante/ bar", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03559", "Implementar as normas técnicas e protocolares no serviço de restaurante/bar", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03560", "Preparar e servir iguarias simples", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03561", "Preparar e servir refeições ligeiras e snacks", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03562", "Preparar e executar o serviço casual no restaurante/bar", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03563", "Preparar e executar o serviço de mesa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03564", "Executar o serviço de vinhos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03565", "Executar confeções elementares e arte cisória", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03566", "Preparar e executar o serviço de bebidas simples", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03567", "Preparar e executar o serviço de bebidas compostas", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03568", "Executar serviços especiais", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03569", "Acolher e atender o cliente no serviço de restaurante/bar", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03570", "Aplicar tecnologias digitais no serviço de restaurante/bar", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03571", "Calcular e preencher fichas técnicas de restaurante/bar", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03572", "Efetuar a venda e a faturação no serviço de restaurante/bar", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03573", "Interagir em inglês no serviço de restaurante/bar", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03574", "Interagir em língua estrangeira no serviço de restaurante/bar", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03575", "Atuar em situações de emergência no serviço de restaurante/bar", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)

    End Sub

    ''' <summary>
    ''' Level 2 electronics course, area 523 with EFA code 523RA127. It combines units from the IT
    ''' course list with the run UC03114 to UC03124, which appears only in this course.
    ''' </summary>
    Private Sub CriarUcsCEF_OperadorEletronicaComputadores()

        ' Curso de Nível 2 - Operador/a de Eletrónica e Computadores
        Dim codigoAreaED As String = "523"
        Dim codigoAreaEFA As String = "523RA127"
        ' This area string and ED 523 are used only by this course in the document.
        Dim areaEducacaoFormacao As String = "Eletrónica e Automação"
        Dim curso As String = "Operador/a de Eletrónica e Computadores"
        Dim nivel As Integer = 2
        ' The electronics course passes 27 units, 13 of 50 hours and 14 of 25. That gives 1000
        ' hours and 90 credits, the same totals as the IT and restaurant/bar courses.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00240", "Diagnosticar e reparar avarias nos equipamentos informáticos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00294", "Utilizar aplicações digitais de produtividade, colaboração e comunicação", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00634", "Instalar, configurar e manter sistema operativo de cliente", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00639", "Orçamentar intervenções técnicas", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00640", "Prestar assistência técnica", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00651", "Criar e simular circuitos lógicos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00653", "Desenhar e produzir placas de circuitos impressos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00664", "Criar bases de dados NoSQL", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00670", "Efetuar a programação de microcontroladores", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00676", "Implementar as normas de segurança e saúde no trabalho no setor da eletricidade e eletrónica", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' UC01988 and UC01997 sit among the shared IT codes by sort order but are passed only by
        ' this course.
        CriaUFCD("UC01988", "Analisar o funcionamento de circuitos elétricos e eletrónicos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' UC01989 is 50 hours here, as in the IT course and the level 4 software course.
        CriaUFCD("UC01989", "Montar, instalar e manter equipamentos informáticos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC01997", "Efetuar soldadura simples em eletrónica", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' UC02822 is shared with the IT course at 25 hours.
        CriaUFCD("UC02822", "Implementar práticas de segurança, de privacidade e de atribuição dos direitos de autor", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' This 25-hour spreadsheet unit is a separate code from the 50-hour UC00892 in the IT
        ' course, despite the similar opening of its title.
        CriaUFCD("UC03114", "Organizar informação e tratar dados com folhas de calculo", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03115", "Implementar circuitos com componentes eletrónicos passivos e ativos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03116", "Executar desenho esquemático e simulação de circuitos elétricos e eletrónicos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03117", "Instalar e configurar equipamentos de redes de comunicações", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03118", "Instalar cablagem de suporte a infraestrutura de redes de comunicações", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03119", "Executar instalações elétricas simples", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03120", "Executar a montagem de quadros elétricos simples", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03121", "Executar instalações simples de telecomunicações", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' Every English unit in this step is 50 hours, 4.5 credits: UC03554, UC03573, this UC03122
        ' and UC02628.
        CriaUFCD("UC03122", "Interagir em inglês no setor da eletricidade e eletrónica", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC03123", "Realizar operações na base binária", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03124", "Estruturar uma rede informática e de telecomunicações", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)

    End Sub

    ''' <summary>
    ''' Level 2 photography course, area 213 with EFA code 213RA103. It opens with two 50-hour
    ''' business units.
    ''' </summary>
    Private Sub CriarUcsCEF_OperadorFotografia()

        ' Curso de Nível 2 - Operador/a de Fotografia
        Dim codigoAreaED As String = "213"
        Dim codigoAreaEFA As String = "213RA103"
        ' This area string, ED 213 and EFA 213RA103 appear only in this course.
        Dim areaEducacaoFormacao As String = "Audiovisuais e Produção dos Media"
        Dim curso As String = "Operador/a de Fotografia"
        Dim nivel As Integer = 2
        ' The photography course passes 30 units, 8 of 50 hours and 22 of 25. That gives 400 + 550
        ' = 950 hours and 36 + 49.5 = 85.5 credits.
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00035", "Desenvolver competências pessoais e criativas", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00077", "Aplicar storytelling na comunicação", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00499", "Implementar as normas legais a obras digitais", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC01607", "Gerir a carreira artística", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' This is the same UC02140 used in the IT course, kept at 25 hours and 2.25 credits.
        CriaUFCD("UC02140", "Editar imagens bitmap", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02288", "Executar operações de edição eletrónica e trabalho em rede", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' From UC02608 to UC02628 the codes run without a gap, 21 units, and only this course
        ' passes them.
        CriaUFCD("UC02608", "Analisar processos e linguagens fotográficas", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02609", "Implementar as normas de segurança e saúde no trabalho no setor da fotografia", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02610", "Operar câmaras fotográficas", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02611", "Parametrizar a câmara fotográfica", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02612", "Executar fotografia como veículo de comunicação visual", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02613", "Executar operações de assistente de fotografia em estúdio", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02614", "Executar operações de assistente de fotografia de exterior", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02615", "Executar correção de cor em imagens", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02616", "Efetuar edição fotográfica", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02617", "Montar uma exposição fotográfica", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02618", "Executar impressão a cores em laboratório digital", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02619", "Executar impressão de pelicula em minilab", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02620", "Executar acabamentos e apresentação de trabalhos fotográficos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02621", "Prestar informação sobre o setor de fotografia", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02622", "Efetuar o atendimento ao cliente", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02623", "Promover a obra fotográfica", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02624", "Conceber portefólios fotográficos aplicados a projetos de comunicação gráfica", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02625", "Criar conteúdos fotográficos e videográficos para redes sociais", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02626", "Executar revelação e impressão a preto e branco em laboratório analógico", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02627", "Aplicar técnicas alternativas de revelação e impressão em laboratório fotográfico", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02628", "Interagir em inglês no âmbito da fotografia", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)

    End Sub

End Class
End Namespace
