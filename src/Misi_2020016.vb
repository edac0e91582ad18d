' Registers a fixed list of 57 training units for one course as a database update step. Each
' CriaUFCD call in ChildRun passes a unit code, a title and a third value of 25 or 50, then the
' same five course and area arguments. Bd, CreatedOn and Run meet the IUpdateBD contract, and
' Version and ChildRun override members of the MisiHelper base. Run does no work itself and
' forwards the school key to the inherited MotherRun. The instance keeps no state, and all of the
' data sits in literal arguments.
Namespace LorroTix
''' <summary>
''' Friend limits the class to its own assembly. It needs MisiHelper for MotherRun and the two
''' overrides, and IUpdateBD for the three members mapped with Implements clauses.
''' </summary>
Friend Class Misi_2020016
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Returns the AGR member of BdItem on every read, the same value the sibling update below
    ''' returns.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.AGR
        End Get
    End Property

    ''' <summary>
    ''' The tag's digits match the class name suffix, so 2020016 becomes "2020.016". Nothing in this
    ''' class enforces that match.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2020.016"
    End Function

    ''' <summary>
    ''' Builds a new DateTime from fixed parts on each read, so the value never changes between
    ''' calls. The constructor used leaves Kind as Unspecified.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2020, 11, 12, 15, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Entry point for IUpdateBD. It passes pkEscola unchanged to the inherited MotherRun, so
    ''' anything beyond forwarding, including whether and when ChildRun runs, is decided there.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Holds the data: one CriaUFCD call per unit, made in source order. Every call ends with
    ''' "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a" and 4. Adding a unit
    ''' means copying a line and changing only the code, title and third argument. "815367" begins
    ''' with the "815" passed beside it.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Unit codes are strings. This keeps the leading zero of codes such as "0349" below, which
        ' a numeric type would drop.
        CriaUFCD("10065", "Ética e deontologia nos cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("9101", "Legislação laboral e normas de qualidade", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10066", "Noções de anatomia e fisiologia – cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        ' ChrW(&HAD) inserts code point U+00AD, the Unicode soft hyphen, where other titles use a
        ' literal dash. The string CriaUFCD receives therefore holds that character, and swapping
        ' in a visible dash would change it. The same construction recurs in later titles.
        CriaUFCD("0349", "Ambiente, Segurança, Higiene e Saúde no Trabalho " & ChrW(&HAD) & " conceitos básicos", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("9104", "Técnicas de atendimento e receção de clientes", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("9105", "Técnicas de venda e faturação", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10067", "Noções de química – cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10068", "Higienização e manutenção de espaços, equipamentos e utensílios", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10069", "Cosmetologia capilar", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10070", "Cuidados específicos com o cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10071", "Noções de tricologia", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10072", "Lavagem do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10073", "Manobras de massagem capilar", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10074", "Secagem do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10075", "Pré secagem do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        ' The third argument is 50 here. Only 6 of the 57 calls in this list pass 50 (10076,
        ' 10079, 7853, 7855, 9821, 9823), and the rest pass 25.
        CriaUFCD("10076", "Secagem com escovas", 50, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10077", "Mise-en-plis de rolos", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10078", "Colorimetria capilar", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10079", "Noções de coloração e técnicas de aplicação", 50, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10080", "Noções de descoloração e técnicas de aplicação", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10081", "Técnicas específicas de execução de madeixas e nuances", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10082", "Introdução às técnicas de ondulação permanente e procedimentos de aplicação", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10083", "Tratamentos capilares – técnicas de aplicação", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("9123", "Técnicas de aprovisionamento e inventário", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10084", "Noções de língua inglesa – cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("3564", "Primeiros socorros", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10085", "Secagem com modeladores de cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10086", "Secagem com difusor", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("3772", "Informática na ótica do utilizador " & ChrW(&HAD) & " fundamentos", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("3776", "Informática " & ChrW(&HAD) & " folha de cálculo e base de dados", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10087", "Noções de penteado – trançados", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10088", "Manutenção de postiços", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10089", "Extensões de cabelo – cuidados básicos", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        ' Units 7852 to 7855, 8598 to 8600, 10746 and 10759 also appear in Misi_2020018 with
        ' identical titles but different course arguments. CriaUFCD is therefore called with the
        ' same code from more than one update, and how it treats a repeated code is decided inside
        ' CriaUFCD.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("9820", "Planeamento e gestão do orçamento familiar", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("9821", "Produtos financeiros básicos", 50, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("9822", "Poupança – conceitos básicos", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("9823", "Crédito e endividamento", 50, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10526", "Literacia digital " & ChrW(&HAD) & " iniciação", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10746", "Segurança e Saúde no Trabalho – situações epidémicas/pandémicas", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10759", "Teletrabalho", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10090", "Língua francesa " & ChrW(&HAD) & " cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10091", "Língua italiana – cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        ' This title uses a plain ASCII hyphen, while its neighbours use ChrW(&HAD) or an en dash.
        ' Each title is passed exactly as written, with no normalisation in this class.
        CriaUFCD("10092", "Língua alemã - cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10093", "Língua espanhola " & ChrW(&HAD) & " cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10094", "Língua holandesa " & ChrW(&HAD) & " cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10095", "Língua finlandesa " & ChrW(&HAD) & " cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10096", "Língua norueguesa " & ChrW(&HAD) & " cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10097", "Língua sueca " & ChrW(&HAD) & " cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        CriaUFCD("10098", "Língua chinesa " & ChrW(&HAD) & " cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)
        ' Last unit in the list. ChildRun then returns without further steps.
        CriaUFCD("10099", "Língua russa " & ChrW(&HAD) & " cuidados do cabelo", 25, "815367", "815", "Cuidados de Beleza", "Assistente de Cabeleireiro/a", 4)

    End Sub

End Class
End Namespace
