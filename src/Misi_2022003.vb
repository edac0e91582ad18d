' Passes a fixed list of 44 entries to the inherited CriaUFCD helper, one call per entry, for the
' BdItem.Escola database. The class meets the IUpdateBD contract: Bd names the target database,
' Version and CreatedOn label the step, and Run is the entry point. Run hands control straight to
' the inherited MotherRun, while the work specific to this class sits in the ChildRun override.
' Whatever order or checks connect the two is set by MisiHelper, not here.
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Misi_2022003
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Fixed answer to IUpdateBD: this step always targets the BdItem.Escola database.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    ''' <summary>
    ''' Overrides the base label for the step. The sibling classes below each return a different
    ''' value in the same year.sequence form.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2022.003"
    End Function

    ''' <summary>
    ''' Constant timestamp for the step, built anew on each read. Because it is made with the plain
    ''' Date constructor, its Kind is Unspecified and it carries no time zone.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 3, 31, 12, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Entry point required by IUpdateBD. It adds nothing of its own and passes the school key to
    ''' the inherited MotherRun, so ChildRun is not called from here directly.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Every call repeats the same last five arguments, so all 44 entries share one grouping. Only
    ''' the code, the description and the 25-or-50 value change between calls. The code is passed as
    ''' a string, so five-digit codes such as "10526" sit beside four-digit ones with no conversion.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Arguments in order are the code, the description, a value of 25 or 50, two digit
        ' strings, two descriptive strings and the number 2. Descriptions are passed verbatim,
        ' with accents, slashes and both dash characters kept as written.
        CriaUFCD("7731", "Higiene e segurança alimentar na restauração", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8211", "Higiene e segurança no trabalho na restauração", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8212", "Operações de cálculo e unidades de medida", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8213", "Conduta profissional na restauração", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("3299", "Cozinha - organização e funcionamento", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8262", "Serviço de restaurante/bar – organização e funcionamento", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8238", "Língua inglesa – serviço de cozinha", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("3315", "Nutrição e dietética", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8239", "Matérias-primas alimentares", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8240", "Fundos de cozinha e molhos base", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8241", "Sopas, cremes e aveludados", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8242", "Confeções básicas de pastelaria", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("3323", "Doçaria internacional de sobremesa", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8243", "Doçaria tradicional portuguesa", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8244", "Entradas sólidas", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8245", "Peixes e mariscos", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8246", "Carnes, aves e caça", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8247", "Cozinha tradicional portuguesa", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8248", "Cozinha internacional", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        ' The language entries from here through the Russian one differ only in code and language
        ' name. The Russian entry uses 8726, which falls outside the 8218–8227 run that the others
        ' follow.
        CriaUFCD("8218", "Língua inglesa - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8219", "Língua francesa - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8220", "Língua italiana - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8221", "Língua alemã - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8222", "Língua espanhola - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8223", "Língua holandesa - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8224", "Língua finlandesa - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8225", "Língua norueguesa - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8226", "Língua sueca - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8227", "Língua chinesa - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8726", "Língua russa - informação turística da região", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8257", "Artes decorativas em cozinha/pastelaria", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8258", "Novas tendências da cozinha", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("1122", "Noções e normas da qualidade", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("3297", "Sistema HACCP (Hazard Analysis and Critical Control Points)", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        ' The last three entries are the only ones with codes above 10000, and each of them takes
        ' the 25 value.
        CriaUFCD("10526", "Literacia digital - iniciação", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("10746", "Segurança e Saúde no Trabalho – situações epidémicas/pandémicas", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
        CriaUFCD("10759", "Teletrabalho", 25, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 2)
    End Sub

End Class
End Namespace
