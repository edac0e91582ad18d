' Registers UFCD entries for three referentials through repeated calls to the inherited CriaUFCD:
' information systems (481039), administrative (346035) and tourist information and animation
' (812185). Each call carries the unit code, title, a numeric value, referential code, area code,
' area name, referential name and a final number, which is 4 throughout. Run passes the school key
' to MotherRun, ChildRun does not read that key, and Version returns the update identifier.
Namespace LorroTix
Class Misi_2018012
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Tells whatever drives IUpdateBD that this update belongs to the MISI database.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property


    ''' <summary>
    ''' Identifier string that mirrors the class suffix, 2018012 becoming "2018.012".
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2018.012"
    End Function
    ''' <summary>
    ''' A fixed constant, identical on every read, independent of when Run executes.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 10, 2, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The calls run top to bottom with no checks between them, and no return value is read, so the
    ''' result of one call does not affect the next.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'NOVAS UFCD
        CriaUFCD("0789", "Fundamentos de linguagem JAVA", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática " & ChrW(173) & " Sistemas", 4)
        CriaUFCD("0793", "Scripts CGI e folhas de estilo", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática " & ChrW(173) & " Sistemas", 4)

        ' Switches to referential 346035, whose area code "346" is again its first three digits.
        ' The seven units that follow reuse codes that other updates also register, and each call
        ' repeats the full set of referential fields.
        CriaUFCD("0755", "Processador de texto funcionalidades avançadas", 25, "346035", "346", "Secretariado e Trabalho Administrativo", "Técnico/a Administrativo/a", 4)
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "346035", "346", "Secretariado e Trabalho Administrativo", "Técnico/a Administrativo/a", 4)
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 25, "346035", "346", "Secretariado e Trabalho Administrativo", "Técnico/a Administrativo/a", 4)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "346035", "346", "Secretariado e Trabalho Administrativo", "Técnico/a Administrativo/a", 4)
        ' Unit 7855 takes 50 while its neighbouring entrepreneurship units take 25, so the numeric
        ' value is set for each call, not for each referential.
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "346035", "346", "Secretariado e Trabalho Administrativo", "Técnico/a Administrativo/a", 4)
        ' Codes 8598 to 8600 form the employment-search group that also appears under the tourism
        ' referential below.
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "346035", "346", "Secretariado e Trabalho Administrativo", "Técnico/a Administrativo/a", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "346035", "346", "Secretariado e Trabalho Administrativo", "Técnico/a Administrativo/a", 4)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "346035", "346", "Secretariado e Trabalho Administrativo", "Técnico/a Administrativo/a", 4)

        'Turismo e Lazer
        CriaUFCD("3478", "Geografia do Turismo", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3479", "Procura e oferta turística", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3480", "Organizações e funcionamento do setor do turismo", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3481", "Turismo seguro", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3482", "Qualidade no serviço turístico", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3473", "Desenho e organização de programas e atividades de animação", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3483", "Imagem pessoal e comunicação com o cliente", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3484", "Informação e promoção da região", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3485", "Informação e promoção do destino turístico Portugal", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3486", "Língua inglesa informação", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("4365", "Técnicas de venda", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3489", "Orçamentação de produtos e serviços turísticos", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3490", "Reserva de produtos e serviços turísticos", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3492", "Atendimento inglês técnico", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3494", "Condução de briefings", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3495", "Assistência ao cliente", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3496", "Técnicas de animação turística", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3497", "Dinamização e condução de atividades de animação em contexto turístico", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3498", "Animação de grupos especiais", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3499", "Património cultural", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3500", "Animação cultural", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3460", "Cartografia e orientação", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3501", "Paisagem natural", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3502", "Turismo descoberta", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3503", "Animação ambiental", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3504", "Turismo de desporto aventura", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("3505", "Animação desportiva", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        ' Language-information units: French uses 3487, while Dutch, Finnish, Norwegian and
        ' Swedish use the 7429–7432 series, all with the value 50.
        CriaUFCD("3487", "Língua francesa informação", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("7429", "Língua holandesa informação", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("7430", "Língua finlandesa informação", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("7431", "Língua norueguesa informação", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("7432", "Língua sueca informação", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        ' Employment-search units 8598 to 8600 for referential 812185; identical calls appear
        ' again after the technical-attendance units.
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        ' Technical attendance in other languages follows the same split: 3493 for French and
        ' 7433–7436 for the Dutch, Finnish, Norwegian and Swedish variants, each valued 50.
        CriaUFCD("3493", "Atendimento francês técnico", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("7433", "Atendimento – holandês técnico", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("7434", "Atendimento – finlandês técnico", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("7435", "Atendimento – norueguês técnico", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("7436", "Atendimento – sueco técnico", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        ' The same three calls with the same arguments as the employment-search block above; what
        ' a repeated call does is decided inside CriaUFCD.
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)

    End Sub
End Class
End Namespace
