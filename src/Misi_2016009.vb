Namespace LorroTix
''' <summary>
''' Update 2016.009 links one unit to course 761174 and all the rest to course 341339. It is the
''' largest update in this folder.
''' </summary>
Friend Class Misi_2016009
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Version is marked Overrides, so it replaces a member declared in MisiHelper instead of being
    ''' bound with an Implements clause like Bd and CreatedOn. The number after the dot is
    ''' zero-padded to three digits, so in an ordinal string comparison "2016.009" sorts before
    ''' "2016.010", because '0' comes before '1' at that position.
    ''' </summary>
    Public Overrides Function Version() As String
        ' The version string follows the class name suffix: Misi_2016009 gives "2016.009".
        Return "2016.009"
    End Function

    ''' <summary>
    ''' BdItem.Bd is read through the type name, not through an instance, so every instance of this
    ''' class reports the same value, and the getter keeps no state of its own.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            ' Targets BdItem.Bd, the same database as the other updates shown.
            Return InovarMais.Core.Shared.BdItem.Bd
        End Get
    End Property

    ''' <summary>
    ''' The constructor arguments are year, month, day, hour, minute and second, in that order. The
    ''' month and day here are both 12 or less, so swapping them would still build a valid but
    ''' different Date, and no exception would flag the mistake.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' This CreatedOn is later than Misi_2016008's and earlier than Misi_2016010's, the
            ' same order as the version strings.
            Return New Date(2016, 10, 3, 18, 20, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run is the method that carries an Implements clause, so code holding an IUpdateBD reaches
    ''' this update through it. Nothing in this class calls ChildRun directly, and pkEscola is
    ''' passed on without any check.
    ''' </summary>
    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        ' Entry point declared by IUpdateBD. It passes pkEscola unchanged to MotherRun in
        ' MisiHelper.
        MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' Overrides the MisiHelper hook with this update's data. The calls run in the order listed.
    ''' </summary>
    Overrides Sub ChildRun(pkEscola As Integer)

        ' Misi_2016010 repeats this exact call for unit 3244 and course 761174.
        CriaUFCD("3244", "Acompanhamento de crianças - técnicas de animação", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        ' From here to the end, every call uses course 341339, area 341 "Comércio", course name
        ' "Operador/a de Distribuição" and final argument 2. These must match the values already
        ' used for 341339 in Misi_2016007.
        CriaUFCD("0372", "Comércio - evolução e modelos organizacionais", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' Each call passes, in order, the unit code, unit name, hours, course code, area code,
        ' area name, course name and a final 2. The area code is the first three characters of the
        ' course code: "341339" gives "341", as "761174" gives "761" in the first call.
        CriaUFCD("0432", "Estratégias de fidelização", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' Unit codes are passed as strings, so leading zeros survive; "0693" as an Integer would
        ' lose its zero and become 693.
        CriaUFCD("0693", "Gestão de correio eletrónico e pesquisa de informação na web", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("0693", "Gestão de correio eletrónico e pesquisa de informação na web", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' Hours in this update are only 25 or 50. Unit 0778, for example, takes 50.
        CriaUFCD("0778", "Folha de cálculo", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' 1749 carries 50 hours, twice the 25 of most calls. Hours and the final 2 are Integer
        ' literals, and the other six arguments are Strings.
        CriaUFCD("1749", "Pastelaria/padaria – organização e produção", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("3296", "Higiene e segurança alimentar", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("3315", "Nutrição e dietética", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("3564", "Primeiros socorros", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' Among the calls for 341339, unit codes appear in non-decreasing order from 0372 up to
        ' 9049, so a new unit for this course can be placed by its code. Only the 761174 call at
        ' the top sits outside that order.
        CriaUFCD("4798", "Prevenção e combate a incêndios", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("5302", "Confeção de massas de panificação", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("5440", "Comunicação interpessoal e assertividade", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("5897", "Atendimento e venda presencial", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("6213", "Condução e manobra de equipamentos de carga e descarga", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("7229", "Gestão do stress do profissional", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' 7752, 7753 and 7761 share the pescado subject with the 9010 to 9015 group further down,
        ' yet each of these codes is passed only once in this method.
        CriaUFCD("7752", "Embalagem e rotulagem do pescado e seus derivados", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("7753", "Apresentação comercial do pescado fresco, salgado seco e congelado", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("7761", "Formas de preparação e consumo do pescado", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' Names keep their accents and inner spacing exactly, such as "diagnóstico/
        ' desenvolvimento" with a space after the slash and none before it. Changing any of these
        ' characters gives a different String value.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8143", "Proteção ambiental - introdução", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8267", "Aperitivos sólidos e produtos de cafetaria", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8519", "Melhoria contínua – princípios e ferramentas", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' pkEscola is never passed to CriaUFCD, so every call in this method has the same
        ' arguments for any value of pkEscola.
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' Codes from 8984 to 9049 mostly run in sequence. 8989 and 8992 to 8994 are not passed
        ' here because Misi_2016007 already links them to 341339.
        CriaUFCD("8984", "Loja - visão geral", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8985", "Princípios legais base aplicáveis à distribuição", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8986", "Ergonomia e movimentação manual de cargas", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8987", "Equipamentos e utensílios de loja", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8988", "Sistemas informáticos na gestão de loja", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8990", "Arrumação da mercadoria em armazém", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8991", "Processos de transformação na distribuição", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8995", "Língua inglesa – distribuição", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' Unit names are passed with their catalogue punctuation, including en dashes and slashes.
        ' A name that differs only in its dash character is a different string.
        CriaUFCD("8996", "Organização operacional - alimentar/bazar/têxtil", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' 8998, 8999 and 9000 name product families with 50, 25 and 25 hours, so hours differ even
        ' inside one group of related units.
        CriaUFCD("8998", "Produtos alimentares", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8999", "Produtos de bazar", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9000", "Produtos têxteis", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9001", "Organização de campanhas, feiras e promoções", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9002", "Produtos cárneos", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' 9003 writes its dash as an en dash, while 8996 above uses a plain hyphen in the same
        ' "Organização operacional" pattern. Each string is passed exactly as written.
        CriaUFCD("9003", "Organização operacional – talho", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9004", "Vitrinismo em perecíveis", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9005", "Desossa e corte das peças do suíno", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9006", "Desossa e corte das peças do bovino", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9007", "Preparação das peças de ovino, caprino, aves e leporídeos", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9008", "Preparados de carne e cortes especiais", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9009", "Segurança alimentar e código do manipulador", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9010", "Espécies de pescado", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9011", "Composição e avaliação da qualidade do pescado", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9012", "Processos e métodos de conservação e armazenagem do pescado", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9013", "Organização operacional – peixaria", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9014", "Processamento e preparação do pescado fresco, congelado, seco e salgado", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' 9015 is the only 50-hour unit from 9007 through 9021; every other call in that range
        ' passes 25.
        CriaUFCD("9015", "Técnicas de amanho e preparação do pescado", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9016", "Produtos de padaria e pastelaria", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9017", "Processos e métodos de conservação e armazenagem de matérias-primas e produtos acabados", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9018", "Transformação de massas refrigeradas", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9019", "Transformação de massas congeladas e pré cozidas congeladas", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' The name for 9020 is a single literal that contains commas. Those commas belong to the
        ' String and do not split the argument list.
        CriaUFCD("9020", "Preparação de pastas finas, altas, entremeios e transformação de massa folhada", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9021", "Produtos de cafetaria", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9022", "Organização operacional – cafetaria", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9023", "Matérias-primas utilizadas na cafetaria", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9024", "Transformação e acabamento de produtos de padaria e pastelaria", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9025", "Bebidas quentes", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9026", "Produtos de charcutaria", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' The organisational unit 9027 takes 50 hours, as do the organisational units 9022, 9033
        ' and 9040 in the cafetaria, take away and fruit and vegetable groups.
        CriaUFCD("9027", "Organização operacional – charcutaria", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9028", "Carnes tradicionais e estrangeiras", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9029", "Queijos tradicionais e estrangeiros", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9030", "Presunto - produção e consumo", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9031", "Análise sensorial e emparelhamento dos produtos de charcutaria", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' "take away" is written as two lowercase words in every name from 9032 to 9036.
        CriaUFCD("9032", "Produtos de take away", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' 9033, 9034 and 9035 are three consecutive 50-hour calls, the longest such run in this
        ' method. Elsewhere, 50-hour calls come at most two in a row.
        CriaUFCD("9033", "Organização operacional – take away", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9034", "Processos de fabrico de produtos de take away", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9035", "Métodos de produção, embalamento e conservação de produtos de take away", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9036", "Matérias-primas utilizadas no take away", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9037", "Preparação e confeção de carnes assadas", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9038", "Produtos frutas e legumes", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9039", "Manuseamento, acondicionamento e conservação de produtos hortícolas e frutícolas", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9040", "Organização operacional – frutas e legumes", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9041", "Comercialização de frutas e legumes", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9042", "Técnicas de exposição de frutas e legumes", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9043", "Tendências de consumo de frutas e legumes", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9044", "Aplicações culinárias de produtos hortofrutícolas", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9045", "Agricultura biológica – métodos de produção", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' Codes 9046 to 9049 continue the same sequence and take the same course arguments as the
        ' calls above.
        CriaUFCD("9046", "Processos de caixas", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' 9047 and 9048 are consecutive 50-hour units between two 25-hour ones, 9046 and 9049.
        CriaUFCD("9047", "Sistemas informáticos aplicados à atividade comercial", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("9048", "Organização do serviço de caixas", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' This last call ends ChildRun, which has no return value and no branching. Each CriaUFCD
        ' statement above runs once per ChildRun call, in source order, unless one of them throws
        ' and stops the rest.
        CriaUFCD("9049", "Gestão de situações de crise", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

    End Sub

End Class
End Namespace
