' Update step for the Principal database item that registers 19 training units through CriaUFCD.
' Run hands the school key to the inherited MotherRun, and ChildRun supplies the data as fixed
' calls run in order. No call names a course: every one passes empty strings for the four course
' text arguments. Bd, Version and CreatedOn return fixed values.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2026008
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Stateless getter that always returns BdItem.Principal.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Principal
        End Get
    End Property

    ''' <summary>
    ''' Matches the class name's suffix, 2026008 read as 2026.008.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.008"
    End Function

    Public ReadOnly Property CreatedOn As New Date(2026, 5, 11, 16, 45, 0) Implements IUpdateBD.CreatedOn

    Sub new()
    End Sub

    ''' <summary>
    ''' Passes the school key unchanged to MotherRun and does nothing else.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Int32)
        ' The first two codes contain a space and underscores instead of the UC-plus-digits form
        ' used below. They are passed exactly as written.
        CriaUFCD("UC CD_B2_B", "Comunicar e interagir através de tecnologias digitais", 25, "", "", "", "", 4)
        CriaUFCD("UC CD_B2_A", "Pesquisar, analisar e organizar conteúdos digitais", 25, "", "", "", "", 4)
        ' The third argument here is always 25 or 50. Every call also passes the same literal 4 as
        ' its last argument.
        CriaUFCD("UC00426", "Aplicar estratégias de venda, promoção e fidelização de clientes", 50, "", "", "", "", 4)
        CriaUFCD("UC00411", "Receber e atender clientes nos serviços pessoais", 25, "", "", "", "", 4)
        CriaUFCD("UC03716", "Executar massagem facial", 50, "", "", "", "", 4)
        CriaUFCD("UC03717", "Realizar tratamentos de estética facial", 50, "", "", "", "", 4)
        CriaUFCD("UC03713", "Realizar tratamentos de estética corporal", 50, "", "", "", "", 4)
        ' UC00033 with this title is created by Misi_2026007 with 45 and a named course. Here it
        ' gets 50 with the course fields blank.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, "", "", "", "", 4)
        CriaUFCD("UC03628", "Negociar e vender produtos e serviços turísticos", 50, "", "", "", "", 4)
        CriaUFCD("UC03617", "Adotar práticas de gestão de qualidade nos serviços turísticos", 50, "", "", "", "", 4)
        CriaUFCD("UC03622", "Implementar estratégias de marketing turístico", 50, "", "", "", "", 4)
        CriaUFCD("UC03631", "Criar e operacionalizar atividades de animação turística", 50, "", "", "", "", 4)
        CriaUFCD("UC00626", "Instalar e configurar Sistema Operativo Open Source", 25, "", "", "", "", 4)
        CriaUFCD("UC01990", "Instalar, configurar e atualizar software complementar aos sistemas operativos", 25, "", "", "", "", 4)
        CriaUFCD("UC02816", "Simular a instalação e configuração de redes", 50, "", "", "", "", 4)
        CriaUFCD("UC00241", "Configurar protocolos e serviços de rede", 50, "", "", "", "", 4)
        CriaUFCD("UC03920", "Aplicar as técnicas de apoio à gestão organizacional", 50, "", "", "", "", 4)
        CriaUFCD("UC03700", "Efetuar o diagnóstico da pele, unhas e pelos no serviço de estética e bem-estar", 50, "", "", "", "", 4)
        ' The last call is plain. No later step in this method depends on it.
        CriaUFCD("UC03701", "Organizar cosméticos de estética e bem-estar", 50, "", "", "", "", 4)
    End Sub

End Class
End Namespace
