' Registers one course and its full list of training units in the main municipality database, as a
' versioned update step with a fixed version string and creation timestamp. Run hands the school
' key to the inherited MotherRun. ChildRun, an override of the helper's hook, holds this step's
' own work. That work goes to CriaCursoEFA_TecnicoAnimacaoMediacaoComunitaria, which fixes the
' course's code, classification, category, name and level once. It then passes those same values,
' with each unit's code, title, hours and figure, to CriaUFCD, one call per unit.
Imports SubSonic
Imports i9.DAL.Misi
Imports InovarMais.Core.Shared
Imports System.ComponentModel
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix
''' <summary>
''' Friend keeps the step inside its assembly, and it gets its run plumbing from MisiHelper while
''' meeting the IUpdateBD contract through the three members below.
''' </summary>
Friend Class Misi_2026018
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Targets the main municipality database only, so every course and unit row written by this
    ''' step lands there and not in any other BdItem.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.MunicipioPrincipal
        End Get
    End Property

    ''' <summary>
    ''' Matches the digits in the class name (2026.018), so a new step copied from this one needs
    ''' both the class name and this string changed together.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.018"
    End Function

    ''' <summary>
    ''' A fixed literal with no DateTimeKind given, so it carries no time zone and reads the same on
    ''' every machine that runs the step.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 8, 17, 55, 0)
        End Get
    End Property

    ''' <summary>
    ''' Only relays pkEscola to the inherited MotherRun; any per-school handling happens there and
    ''' not in this class.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is accepted but not used, so the rows written below are identical whichever school
    ''' key the step is run with.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCursoEFA_TecnicoAnimacaoMediacaoComunitaria()
    End Sub

    ''' <summary>
    ''' The five locals hold the course identity and are repeated unchanged in every unit call, so a
    ''' correction to the course code, name or level is made once here and reaches all 39 units.
    ''' </summary>
    Private Sub CriaCursoEFA_TecnicoAnimacaoMediacaoComunitaria()
        Dim nCodigo = "762RA166"
        Dim nClassificacao = "762"
        Dim nNomeCategoria = "Trabalho Social e Orientação"
        Dim nNomeCurso = "Técnico/a de Animação e Mediação Comunitária"
        ' Passed as is to CriaUFCD in every call below, with no range check made in this method.
        Dim nFkNivelEnsino = 4

        ' Argument order for every call is unit code, title, hours, course code, classification,
        ' category, course name, level, a flag that is True in all 39 calls, and a final figure.
        ' That figure is always the hours times 0.09: 50 hours gives 4.5 and 25 hours gives 2.25.
        ' A new unit with, say, 75 hours would follow the same rule and take 6.75.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC00035", "Desenvolver competências pessoais e criativas", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC00066", "Aplicar a expressividade corporal em contexto profissional", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC00067", "Aplicar a escrita criativa em contexto profissional", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC00068", "Aplicar a expressão dramática em contexto profissional", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC00077", "Aplicar storytelling na comunicação", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        ' Units are listed in ascending code order, from the UC000xx group through UC00379 and
        ' UC00434 to the UC04152–UC04181 run. Keeping that order makes a missing or doubled code
        ' easy to spot by eye.
        CriaUFCD("UC00379", "Comunicar em Língua Gestual Portuguesa", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC00434", "Implementar medidas de segurança e proteção de dados em ambientes digitais", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC04152", "Implementar os princípios de intervenção social e atuar com ética em animação e mediação comunitária", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04153", "Desenvolver políticas de intervenção social", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC04154", "Desenvolver respostas de intervenção social", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC04155", "Promover os direitos e deveres fundamentais dos cidadãos", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04156", "Intervir com populações em situação de vulnerabilidade social", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC04157", "Organizar e desenvolver metodologias de trabalho de projeto comunitário", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04158", "Mobilizar princípios, modelos e técnicas de mediação comunitária e intercultural", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04159", "Mobilizar metodologias de animação sociocultural e comunitária", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04160", "Desenvolver projetos de animação e mediação comunitária", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04161", "Apoiar na avaliação de projetos de animação e mediação comunitária", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04162", "Promover e monitorizar protocolos e parcerias", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC04163", "Organizar atividades de educação não formal", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04164", "Implementar estratégias de prevenção e intervenção na área da juventude", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04165", "Prevenir e intervir em situações de conflito", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04166", "Produzir e gerar conteúdos nas redes sociais", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04167", "Implementar as normas de segurança e saúde no trabalho em animação e mediação comunitária", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC04168", "Atuar em situações de emergência em intervenção social e comunitária", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        ' UC04169 (English) and UC04172 (foreign language) are separate units with different codes
        ' and titles, so both rows are created.
        CriaUFCD("UC04169", "Interagir em inglês em animação e mediação comunitária", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04170", "Desenvolver técnicas de dinamização de atividades através da expressão dramática, corporal, vocal e verbal", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04171", "Aplicar técnicas de comunicação, moderação e apresentação", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04172", "Interagir em língua estrangeira em animação e mediação comunitária", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04173", "Atuar em situações de segurança de pessoas e bens em atividades de intervenção social", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC04174", "Promover o envelhecimento saudável e ativo", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04175", "Prevenir o Bullying e Cyberbullying", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04176", "Desenvolver atividades de animação através da expressão plástica", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04177", "Desenvolver técnicas de animação através da expressão musical e corporal", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)
        CriaUFCD("UC04178", "Educar para os afetos e sexualidade", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC04179", "Executar atividades de animação de bibliotecas", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        CriaUFCD("UC04180", "Promover a aplicação de técnicas de planeamento e gestão do orçamento familiar", 25, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 2.25)
        ' Last of 39 units: 23 of 50 hours and 16 of 25 hours, giving 1550 hours in total and a
        ' summed final figure of 139.5 (1550 × 0.09).
        CriaUFCD("UC04181", "Planear e desenvolver atividades recreativas no exterior", 50, nCodigo, nClassificacao, nNomeCategoria, nNomeCurso, nFkNivelEnsino, True, 4.5)

    End Sub


End Class
End Namespace
