' Update step for the Principal database item that registers 32 training units for one course
' through CriaUFCD. Run hands the school key to the inherited MotherRun, and ChildRun supplies the
' data. Unlike the repeated literals used elsewhere, the five course fields are set once in locals
' and reused by every call. Only the code, the title and a number differ from line to line. Bd,
' Version and CreatedOn return fixed values.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2026007
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' No state is read, so the target is always BdItem.Principal.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Principal
        End Get
    End Property

    ''' <summary>
    ''' Matches the class name's suffix, 2026007 read as 2026.007.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.007"
    End Function

    ''' <summary>
    ''' Fixed at construction by the initializer and read-only afterwards.
    ''' </summary>
    Public ReadOnly Property CreatedOn As New Date(2026, 4, 27, 16, 45, 0) Implements IUpdateBD.CreatedOn

    Sub new()
    End Sub

    ''' <summary>
    ''' Does nothing besides passing the school key unchanged to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The calls run in written order with no error handling, so an exception from one stops the
    ''' rest.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Int32)
        ' These locals are the single source for the trailing arguments of all 32 calls below.
        ' Changing one value here changes every call.
        Dim sCod306 = "761RA165"
        Dim sEQF4 = "761"
        Dim tema = "Serviços de Apoio a Crianças e Jovens"
        Dim nome = "Técnico/a de Ação Educativa"
        ' tipo carries the same 4 that the other CriaUFCD steps pass as a literal.
        Dim tipo = 4

        ' In this step the third argument is only ever 25 or 45, never the 50 seen in the other
        ' CriaUFCD steps.
        CriaUFCD("UC04322", "Atuar de acordo com os princípios de deontologia profissional e do trabalho com menores", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04323", "Implementar normas vigentes em espaços de educação-formação", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04324", "Assegurar a higiene e a preparação de espaços e equipamentos para atividades escolares", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04325", "Apoiar na alimentação, higiene e períodos de descanso de crianças", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04326", "Implementar regras de segurança e de prevenção de acidentes com crianças e jovens", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04327", "Promover o desenvolvimento de crianças e jovens", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04328", "Conceber recursos e materiais educativos para crianças e jovens", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04329", "Implementar cuidados de saúde primários para crianças e jovens", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04330", "Atuar em situações de emergência em contexto de educação-formação", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04331", "Intervir e apoiar as rotinas diárias de crianças e jovens com necessidades educativas específicas", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04332", "Intervir com crianças e jovens com comportamentos disfuncionais", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04165", "Prevenir e intervir em situações de conflito", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04333", "Dinamizar atividades lúdico-expressivas", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04170", "Desenvolver técnicas de dinamização de atividades através da expressão dramática, corporal, vocal e verbal", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04334", "Apoiar os pais e encarregados de educação na sua relação com a escola", 25, sCod306, sEQF4, tema, nome, tipo)
        ' UC00033 with this title is created by Misi_2026008 with 50, while here it gets 45.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 45, sCod306, sEQF4, tema, nome, tipo)
        ' Misi_2026002 creates UC00034 under another course with 50. Here the same code gets 45.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04178", "Educar para os afetos e sexualidade", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04335", "Implementar práticas que favoreçam o desenvolvimento pessoal e social do aluno", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04336", "Apoiar a elaboração de projetos de intervenção pedagógica", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04337", "Interagir em inglês no contexto de educação", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04179", "Executar atividades de animação de bibliotecas", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04338", "Organizar e apoiar o trabalho laboratorial", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04339", "Organizar e apoiar o funcionamento de espaços desportivos", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04340", "Organizar e apoiar o trabalho do Laboratório de Informática", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04176", "Desenvolver atividades de animação através da expressão plástica", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04177", "Desenvolver técnicas de animação através da expressão musical e corporal", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04341", "Apoiar processos pedagógicos em contexto educativo", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04342", "Realizar atividades de apoio no âmbito da educação inclusiva", 25, sCod306, sEQF4, tema, nome, tipo)
        ' Misi_2026002 passes UC00379 with 50 and a different course. Here it gets 45.
        CriaUFCD("UC00379", "Comunicar em Língua Gestual Portuguesa", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC04343", "Interagir em língua estrangeira no contexto de educação", 45, sCod306, sEQF4, tema, nome, tipo)
        ' The last call follows the same pattern as the rest, with nothing special about its
        ' arguments.
        CriaUFCD("UC04344", "Prevenir o Bullying e Ciberbullying", 45, sCod306, sEQF4, tema, nome, tipo)
    End Sub

End Class
End Namespace
