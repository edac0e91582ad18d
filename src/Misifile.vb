' Holds five versioned updates against the master database, 2018.001 through 2018.005, all built
' the same way. Each class inherits MisiHelper and implements IUpdateBD, its Run passes the school
' key to the base MotherRun, and its ChildRun override holds that update's data. Four of them
' register UFCD training units through CriaUFCD, each call giving the unit code, name, hours,
' course code, area code, area name, course name and level. Misi_2018002 instead uses CriaCampo to
' add six nullable columns to T_CODIGOS_POSTAIS. Version returns the update's label and CreatedOn
' its fixed timestamp, and a higher label always has a later timestamp.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports SubSonic

Namespace LorroTix

''' <summary>
''' Registers the 39 units of the level-2 Cuidador/a de Crianças e Jovens course, course code 761361
''' in area 761.
''' </summary>
Class Misi_2018005
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Every update in this file returns BdItem.Master here, so all of them target the same
    ''' database.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Master
        End Get
    End Property

    ''' <summary>
    ''' A fixed timestamp rather than the time of running; it sits after 2018.004's and before any
    ''' later update's.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 7, 5, 18, 40, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run does no work of its own and hands pkEscola straight to the base class's MotherRun; none
    ''' of the shown classes call ChildRun directly.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Mybase.MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' Each call repeats course code 761361, area code 761 (its first three digits), the area and
    ''' course names and level 2; only code, name and hours vary, and hours are 25 or 50.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Cuidador/a de Crianças e Jovens
        CriaUFCD("9631", "Ética e deontologia profissional no trabalho com crianças e jovens", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9632", "Sistema Nacional de Intervenção Precoce na Infância", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9633", "Enquadramento legal na proteção de crianças e jovens", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9634", "Respostas sociais e educativas para crianças e jovens", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9635", "Desenvolvimento de crianças e jovens", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9636", "Segurança e prevenção de acidentes com crianças e jovens", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        ' Calls are not in numeric code order: 9851 sits between 9636 and 9637, and 9852 appears
        ' further down among the 96xx units.
        CriaUFCD("9851", "Técnicas de animação para crianças e jovens", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9637", "Planificação de atividades educativas com crianças e jovens", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9638", "Processos de comunicação com crianças e jovens", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9639", "Atividades do quotidiano com crianças e jovens", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9640", "Comportamentos disfuncionais na criança e no jovem", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9641", "Cuidados de saúde primários para crianças e jovens", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9852", "Cuidados básicos de higiene em crianças e jovens", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("8854", "Prestação de cuidados humanos básicos ­ alimentação", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9642", "Educação artística ­ música", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9643", "Educação artística ­ expressão dramática/teatro", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9644", "Educação artística – artes visuais", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9645", "Educação artística – dança", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9646", "Medidas de primeiros socorros com crianças e jovens", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        ' Units 9182 to 9186 and 0349 come from outside the 96xx range but are filed under the
        ' same course code and level as the rest.
        CriaUFCD("9182", "Enquadramento legal e princípios éticos e deontológicos no exercício da atividade de ama", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9183", "Desenvolvimento da criança dos 0 aos 3 anos ­ iniciação", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9184", "Saúde, nutrição, higiene, segurança, repouso e conforto da criança dos 0 aos 3 anos – regras básicas", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9185", "Cuidados de rotina diária e atividades promotoras do desenvolvimento da criança", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9186", "Modelos familiares e formas de parentalidade", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9647", "Intervenção pedagógica com crianças e jovens com necessidades educativas específicas", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9648", "Educação para os afetos e sexualidade", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9649", "Educação inclusiva e necessidades educativas específicas", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9853", "Evolução e perspetivas da dinâmica familiar e da parentalidade", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("0349", "Ambiente, Segurança, Higiene e Saúde no Trabalho ­ conceitos básicos", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9650", "Interação e rotinas diárias com crianças e jovens com necessidades educativas específicas", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("9651", "Intervenção pedagógica em creches e estabelecimentos de educação préescolar", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("4647", "Liderança e trabalho em equipa", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        ' Units 7852 to 8600 match, in name and hours, the ones Misi_2018008 registers for course
        ' 815342; only the course and area arguments differ, so each of these codes is attached to
        ' two courses.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "761361", "761", "Serviços de Apoio a Crianças e Jovens", "Cuidador/a de Crianças e Jovens", 2)
    End Sub

    ''' <summary>
    ''' The label 2018.005 is the highest in this file and pairs with the latest CreatedOn here.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2018.005"
    End Function

End Class

''' <summary>
''' Registers a single 50-hour unit, 0754, for the level-4 course 481039 in area 481.
''' </summary>
Class Misi_2018004
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Master
        End Get
    End Property

    ''' <summary>
    ''' An earlier timestamp than 2018.005 and a later one than 2018.003, matching the order of the
    ''' labels.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 4, 20, 14, 40, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Mybase.MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' The tab-separated record in the comment below is the source row for the call: course code
    ''' 481039, the level of 4, area code 481 and the area name all reappear as arguments.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Acrescenta UFCD
        '481039	Técnico/a de Informática - Sistemas	Nível 4	TIC - Tecnologias de Informação e Comunicação	481	7	Ciências Informáticas	7
        CriaUFCD("0754", "Processador de texto", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)

    End Sub

    ''' <summary>
    ''' This label falls between 2018.003 and 2018.005 in both its text and its CreatedOn.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2018.004"
    End Function
End Class


''' <summary>
''' Registers one 50-hour unit, 0405, for the level-2 Operador/a de Armazenagem course 341026 in
''' area 341.
''' </summary>
Class Misi_2018003
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Master
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 3, 27, 14, 40, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Mybase.MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' The second comment line lists the call's values in argument order, tab-separated, so the
    ''' call can be checked against it field by field.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Acrescenta UFCD
        'UFCD 0405	Sistemas tecnológicos do fluxo logístico	50	341026	341	Comércio	Operador/a de Armazenagem	2
        CriaUFCD("0405", "Sistemas tecnológicos do fluxo logístico", 50, "341026", "341", "Comércio", "Operador/a de Armazenagem", 2)

    End Sub

    Public Overrides Function Version() As String
        Return "2018.003"
    End Function

End Class

''' <summary>
''' Adds columns to T_CODIGOS_POSTAIS instead of registering units; it is the only class here that
''' changes a table's structure.
''' </summary>
Class Misi_2018002
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Master
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 3, 19, 14, 40, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Mybase.MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' Columns come in On/By pairs for creation, modification and deletion; each On column is
    ''' DATETIME and each By column VARCHAR(250).
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Each column is declared NULL so it can be added to a table that already holds rows
        ' without giving those rows a value; the fourth argument is Nothing in all six calls.
        CriaCampo("CreatedOn", "T_CODIGOS_POSTAIS", "DATETIME NULL", Nothing)
        CriaCampo("CreatedBy", "T_CODIGOS_POSTAIS", "VARCHAR(250) NULL", Nothing)
        CriaCampo("ModifiedOn", "T_CODIGOS_POSTAIS", "DATETIME NULL", Nothing)
        CriaCampo("ModifiedBy", "T_CODIGOS_POSTAIS", "VARCHAR(250) NULL", Nothing)
        CriaCampo("DeletedOn", "T_CODIGOS_POSTAIS", "DATETIME NULL", Nothing)
        CriaCampo("DeletedBy", "T_CODIGOS_POSTAIS", "VARCHAR(250) NULL", Nothing)

    End Sub

    ''' <summary>
    ''' The label 2018.002 pairs with a CreatedOn between those of 2018.001 and 2018.003.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2018.002"
    End Function

End Class

''' <summary>
''' Registers eight units of the level-4 Técnico de Cozinha/Pastelaria course 811183 in area 811.
''' </summary>
Class Misi_2018001
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Master
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 2, 27, 14, 40, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Mybase.MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' The calls run in ascending code order, not in the order of the source list in the comment;
    ''' all eight codes from that list appear once.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Acrescenta UFCD
        '4662;"Confecção de sopas";   4668;"Confecção de entradas";    4673;"Confecção de pratos de cozinha regional portuguesa";   4674;"Confecção de pratos de cozinha internacional";    4663;"Língua francesa na cozinha/pastelaria";   4664;"Língua inglesa na cozinha/pastelaria";   4665;"Nutrição e alimentação";   4667;"Preparação e conservação de fundos e molhos de cozinha"
        CriaUFCD("4662", "Confecção de sopas", 50, "811183", "811", "Hotelaria e Restauração", "Técnico de Cozinha/Pastelaria", 4)
        ' The two language units, 4663 and 4664, are 25 hours; the other six units are 50.
        CriaUFCD("4663", "Língua francesa na cozinha/pastelaria", 25, "811183", "811", "Hotelaria e Restauração", "Técnico de Cozinha/Pastelaria", 4)
        CriaUFCD("4664", "Língua inglesa na cozinha/pastelaria", 25, "811183", "811", "Hotelaria e Restauração", "Técnico de Cozinha/Pastelaria", 4)
        CriaUFCD("4665", "Nutrição e alimentação", 50, "811183", "811", "Hotelaria e Restauração", "Técnico de Cozinha/Pastelaria", 4)
        CriaUFCD("4667", "Preparação e conservação de fundos e molhos de cozinha", 50, "811183", "811", "Hotelaria e Restauração", "Técnico de Cozinha/Pastelaria", 4)
        CriaUFCD("4668", "Confecção de entradas", 50, "811183", "811", "Hotelaria e Restauração", "Técnico de Cozinha/Pastelaria", 4)
        CriaUFCD("4673", "Confecção de pratos de cozinha regional portuguesa", 50, "811183", "811", "Hotelaria e Restauração", "Técnico de Cozinha/Pastelaria", 4)
        CriaUFCD("4674", "Confecção de pratos de cozinha internacional", 50, "811183", "811", "Hotelaria e Restauração", "Técnico de Cozinha/Pastelaria", 4)

    End Sub

    ''' <summary>
    ''' 2018.001 carries the earliest CreatedOn of the five updates in this file.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2018.001"
    End Function
End Class


End Namespace
