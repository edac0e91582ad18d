' Registers one course and its units for the InovarPlus database as a versioned update step, and
' also adds two stand-alone units. Bd, Version and CreatedOn describe the step through IUpdateBD
' and the MisiHelper override. Run passes the school key to the inherited MotherRun. ChildRun
' holds this step's own work: first the 37 units of the course "Técnico/a de Turismo", then the
' two base units. All values are literals, so every run sends the same data.
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Misi_2026021
    Inherits MisiHelper
    Implements IUpdateBD


    ''' <summary>
    ''' Fixed to BdItem.InovarPlus, so this step targets only that database.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarPlus
        End Get
    End Property

    ''' <summary>
    ''' A constant string. Nothing in this class reads it.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.021"
    End Function

    ''' <summary>
    ''' Builds a new Date from fixed parts on each read, so callers get the same timestamp every
    ''' time.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 10, 1, 15, 21, 0)
        End Get
    End Property

    ''' <summary>
    ''' Calls nothing but MotherRun and hands it pkEscola unchanged. All further behaviour for this
    ''' class comes from the base class and the ChildRun override.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is accepted but neither step uses it, so the data created is the same for any
    ''' school key. The course units are created before the base units, and the two calls share no
    ''' state.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCursoEFA_TecnicoTurismo()

        CriaUcsEFA()

    End Sub

    ''' <summary>
    ''' Each call gives a code, a name, a number (25 or 50) and a last value equal to 0.09 times
    ''' that number. For example, 25 × 0.09 = 2.25 and 50 × 0.09 = 4.5. Unlike CriaUFCD, these calls
    ''' carry no course or area data.
    ''' </summary>
    Private Sub CriaUcsEFA()
        CriaUCBase("CPSA_2", "Interagir com os outros", 25, 2.25)
        CriaUCBase("CE_B3_D", "Promover a saúde e a preservação do ambiente e do património", 50, 4.5)
    End Sub

    ''' <summary>
    ''' Keeps the course keys, area name, course name and level in locals so that all 37 CriaUFCD
    ''' calls below get identical course data. A change to one of them applies to every unit.
    ''' </summary>
    Private Sub CriaCursoEFA_TecnicoTurismo()
        ' The CEF key "812RA145" and the EFA key "812" are separate arguments, and the CEF key
        ' starts with the EFA key. Both are passed together on every call.
        Dim pkCursoCEF As String = "812RA145"
        Dim pkCursoEFA As String = "812"
        Dim nomeAreaEFCDET As String = "Turismo e Lazer"
        Dim nomeCurso As String = "Técnico/a de Turismo"
        ' nivel is 4 here, while every course in Misi_2026020 passes 2.
        Dim nivel As Integer = 4


        ' Argument order in each call: unit code, unit name, a number that is either 25 or 50, the
        ' five course locals, True, and a value that is 0.09 times the number. Here 25 gives 2.25.
        ' Every call in this method passes True and follows the same 25 → 2.25 and 50 → 4.5
        ' pattern.
        CriaUFCD("UC03611", "Analisar a oferta e a procura do mercado turístico", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC00056", "Implementar os requisitos do turismo acessível e inclusivo", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' First 50-valued unit, so its last argument is 4.5 (50 × 0.09).
        CriaUFCD("UC03612", "Criar programas turísticos para diferentes tipos de cliente", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03613", "Criar itinerários turísticos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03614", "Organizar e comercializar viagens", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03615", "Aplicar as tecnologias digitais na promoção, comercialização e criação de experiências turísticas diferenciadas", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03616", "Adotar as normas reguladoras da atividade turística", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03617", "Adotar práticas de gestão de qualidade nos serviços turísticos", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03618", "Efetuar a prospeção, análise e acompanhamento turístico", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03619", "Executar o serviço de acolhimento em empreendimentos turísticos", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03620", "Executar o serviço de atendimento e informação em empresas turísticas", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03621", "Executar o serviço de receção em alojamentos turísticos", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' Codes do not run in order. UC00038 sits between UC03621 and UC03622, so the list order
        ' does not follow code order.
        CriaUFCD("UC00038", "Prestar informação sobre o setor do turismo", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03622", "Implementar estratégias de marketing turístico", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03623", "Promover o território como destino turístico", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03624", "Implementar ações de comunicação organizacional", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03625", "Promover e divulgar serviços e produtos turísticos em canais digitais", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03626", "Promover serviços e produtos turísticos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03627", "Implementar estratégias de comunicação e relações públicas no turismo", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03628", "Negociar e vender produtos e serviços turísticos", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00433", "Gerir e tratar reclamações", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00044", "Interagir em inglês no serviço de informação turística", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03629", "Implementar as normas de segurança e saúde no trabalho no setor do turismo", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03630", "Atuar em situações de emergência no turismo", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC00071", "Interagir em língua estrangeira no serviço de informação turística", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00062", "Prestar assistência a clientes em campo de golfe", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC00063", "Prestar informação sobre o turismo de saúde e bem-estar", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03631", "Criar e operacionalizar atividades de animação turística", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03632", "Produzir um evento turístico", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC00593", "Implementar as regras de cortesia, etiqueta e protocolo no atendimento ao cliente", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03633", "Implementar as regras do protocolo oficial português", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC00055", "Atuar em situações de segurança de pessoas e bens em hotelaria e restauração", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' Last of the 37 calls. A new unit for this course needs the same five locals, True, and a
        ' last value of 0.09 times its number.
        CriaUFCD("UC00379", "Comunicar em Língua Gestual Portuguesa", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
    End Sub

End Class
End Namespace
