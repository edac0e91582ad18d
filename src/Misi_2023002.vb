Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Registers modules of course 213006 in area 213 at level 4. Codes mostly run 9948 to 9967, with
''' 0161, 0328 and 9604 placed ahead of them.
''' </summary>
Friend Class Misi_2023002
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The target database is BdItem.Escola, the same as in the other five steps.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    ''' <summary>
    ''' Follows the same pattern as the class name: Misi_2023002 gives "2023.002".
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2023.002"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 3, 1, 15, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Forwards the school key unchanged to the inherited MotherRun, as each step's Run does.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' There are 30 rows, 14 of 50 hours and 16 of 25, giving 1100 hours in total.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Each call uses course "213006" and area "213", with the course code again starting with
        ' the area code. Of these first three rows, 0161 and 9604 are 50 hours and 0328 is 25,
        ' giving 125 hours.
        CriaUFCD("0161", "Execução do produto multimédia final", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("0328", "Comunicação interpessoal e institucional", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9604", "Comunicação visual - o guião e o storyboard", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        ' Codes 9948 to 9967 are twenty consecutive codes with one call each. Ten of them are 50
        ' hours and ten are 25, giving 750 hours. Together with the 125 above, that makes 875
        ' hours before the "Bolsa" block.
        CriaUFCD("9948", "Redes e protocolos multimédia", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9949", "Construção de páginas web", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9950", "Conceitos fundamentais de programação", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9951", "Linguagem de programação web de servidor", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9952", "Programação de aplicações e sítios web dinâmicos", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9953", "Produção e promoção de produtos multimédia", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9954", "Fotografia e imagem digital", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9955", "Projeto de design", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9956", "Comunicação visual e abordagem da Gestalt", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9957", "Design de multimédia", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9958", "Arquitetura de informação", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9959", "Laboratório de audiovisuais e interatividade", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9960", "Edição bitmap", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9961", "Edição vetorial", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9962", "Técnicas de animação Interativa", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9963", "Edição web", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9964", "Edição de som", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9965", "Edição de vídeo", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9966", "Edição 3 D", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9967", "Media, tecnologias emergentes e interação", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        ' From here on, titles end with "Bolsa". Codes 7852, 7853, 7854 and 8599 are registered by
        ' step 2022.003 without that suffix, so the same code carries different titles across
        ' steps.
        CriaUFCD("0437", "Criatividade em comunicação Bolsa", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        ' The "Bolsa" block has seven rows. 0437 and 7853 are 50 hours and the other five are 25,
        ' giving 225 hours. Added to the 875 above, that reaches the 1100-hour total.
        CriaUFCD("9978", "Técnicas de marketing digital e gestão de redes sociais Bolsa", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("9979", "Aplicações em redes sociais Bolsa", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        ' Codes 7852, 7853 and 7854 are also registered in step 2022.005, for course 481040 and
        ' without "Bolsa" in their titles. The hours are the same there: 25, 50 and 25. So one
        ' code is passed with different course and title text in different steps.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento Bolsa", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("7853", "Ideias e oportunidades de negócio Bolsa", 50, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios Bolsa", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego Bolsa", 25, "213006", "213", "Áudiovisuais e Produção dos Media", "Técnico/a de Multimédia", 4)
    End Sub

End Class
End Namespace
