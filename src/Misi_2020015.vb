Imports InovarMais.Core.Shared

Namespace LorroTix
    ''' <summary>
    ''' Upgrade step that adds the units for the referencial Empregado/a de Andares to the Hub
    ''' catalogue.
    ''' </summary>
    Friend Class Misi_2020015
        Inherits MisiHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Bd reports BdItem.Hub, the value 2020.012 also returns, so both steps declare the same
        ''' target database.
        ''' </summary>
        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        ''' <summary>
        ''' Version is constant text whose sequence part, 015, is higher than that of 2020.012.
        ''' CreatedOn below is also the later of the two, so both orderings agree.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2020.015"
        End Function

        ''' <summary>
        ''' CreatedOn returns a new Date built from literal fields on every read, with no time zone
        ''' attached.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 11, 2, 15, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' Run forwards pkEscola untouched to the inherited MotherRun, and that is all
        ''' IUpdateBD.Run does in this step.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Unlike 2020.012, ChildRun issues only CriaUFCD calls and no SQL statement of its own. It
        ''' makes 69 calls but covers only 55 distinct codes, because the fourteen cross-cutting
        ''' codes from 7852 to 10759 are passed twice with identical arguments.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Every call here passes course code "811180", area "811" (its first three digits) and
            ' level 4. Only code, title and hours differ, so an entry changes by editing those
            ' three.
            CriaUFCD("3803", "Serviços de alojamento hoteleiro como área de negócio noções básicas", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' 3803 and 3376 open the list out of code order, at 25 hours each and 50 in total.
            CriaUFCD("3376", "Serviços de alojamento hoteleiro como área de trabalho", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)

            ' Core units run in code order from 3377 to 3397, except 3384 and 3393, which sit with
            ' the other language units further down.
            CriaUFCD("3377", "Práticas de segurança, higiene e saúde nos serviços de andares em hotelaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3378", "Organização e funcionamento do serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' Every hour load in this step is either 25 or 50.
            CriaUFCD("3379", "Funcionamento e conservação dos equipamentos, materiais e produtos de limpeza", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' The cleaning and tidying units 3379 to 3381 take 50 hours each, so together with
            ' 3377 and 3378 the first five core units add 200 hours.
            CriaUFCD("3380", "Processos e métodos de limpeza de quartos, casas de banho, andares e zonas comuns", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3381", "Processos e métodos de arrumação de quartos, casas de banho, andares e zonas comuns", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3382", "Atendimento e assistência a clientes", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3383", "Língua inglesa ­ serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' Laundry and linen-room units start at 3385. Among 3385 to 3391, the codes 3385,
            ' 3386, 3387 and 3390 take 50 hours and 3388, 3389 and 3391 take 25, so these seven
            ' add 275 hours.
            CriaUFCD("3385", "Organização e funcionamento dos serviços de lavandaria/rouparia", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3386", "Funcionamento e conservação dos equipamentos, materiais e produtos de limpeza das secções de lavandaria/rouparia", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3387", "Processos e métodos de lavagem de roupa", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3388", "Processos e métodos de secagem de roupa", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3389", "Funcionamento e conservação dos equipamentos de costura", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3390", "Processos e técnicas de costura", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3391", "Informação aos clientes", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3392", "Língua inglesa ­ serviço de rouparia ­ lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' 3394 to 3397 all take 50 hours, four units adding 200. With 3382, 3383 and 3392 at
            ' 25 each, the nineteen core units total 750 hours.
            CriaUFCD("3394", "Aprovisionamento, gestão de stocks e inventariação no serviço de andares", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3395", "Conservação e manutenção no serviço de andares", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3396", "Técnicas de decoração no serviço de andares", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("3397", "Técnicas de decoração floral", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' Floor-service language units, one code per language, each at 25 hours. English is
            ' 3383 above.
            CriaUFCD("3384", "Língua francesa ­ serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' The codes for this set are not contiguous. Spanish, German and Italian use 6923 to
            ' 6925, Dutch, Finnish, Norwegian and Swedish use 7405 to 7408, and Chinese and
            ' Russian use 8734 and 8735.
            CriaUFCD("6923", "Língua espanhola – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("6924", "Língua alemã – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("6925", "Língua italiana – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7405", "Língua holandesa – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7406", "Língua finlandesa – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7407", "Língua norueguesa – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7408", "Língua sueca – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("8734", "Língua chinesa – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' This call closes the ten floor-service language units at 25 hours each, 250 hours in
            ' all.
            CriaUFCD("8735", "Língua russa – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' These are the cross-cutting units from 2020.012 up to 9823, with equal hours. Codes
            ' 9824, 9825 and 10672 are not added here.
            CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' Titles and hours in this block match the 2020.012 calls for the same codes word for
            ' word. Only the course code, area, area name and referencial differ between the two
            ' steps.
            CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("9820", "Planeamento e gestão do orçamento familiar", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("9821", "Produtos financeiros básicos", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("9822", "Poupança – conceitos básicos", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("9823", "Crédito e endividamento", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' 10526 is the only code in this set that 2020.012 does not pass. With 10746 and 10759
            ' after it, the set reaches fourteen codes worth 450 hours.
            CriaUFCD("10526", "Literacia digital ­ iniciação", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("10746", "Segurança e Saúde no Trabalho – situações epidémicas/pandémicas", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("10759", "Teletrabalho", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)

            ' Laundry and linen-room language units, covering the same languages as the
            ' floor-service set above, each at 25 hours. English is 3392 above.
            CriaUFCD("3393", "Língua francesa ­ serviço de rouparia ­ lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' These codes follow the same language order as the floor-service set but in their own
            ' runs: 6926 to 6928, 7409 to 7412, and 8736 and 8737. Together with 3393 they make
            ' ten units and 250 hours.
            CriaUFCD("6926", "Língua espanhola – serviço de rouparia – lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("6927", "Língua alemã – serviço de rouparia – lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("6928", "Língua italiana – serviço de rouparia – lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7409", "Língua holandesa – serviço de rouparia – lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7410", "Língua finlandesa – serviço de rouparia – lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7411", "Língua norueguesa – serviço de rouparia – lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7412", "Língua sueca – serviço de rouparia – lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("8736", "Língua chinesa – serviço de rouparia ­ lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("8737", "Língua russa – serviço de rouparia ­ lavandaria", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' From here to the end, the fourteen cross-cutting calls are passed again with the
            ' same codes, titles and hours as the earlier block. How a repeated code is handled
            ' rests with CriaUFCD, so editing or deleting one copy leaves the other call in place.
            CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("9820", "Planeamento e gestão do orçamento familiar", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("9821", "Produtos financeiros básicos", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("9822", "Poupança – conceitos básicos", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("9823", "Crédito e endividamento", 50, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("10526", "Literacia digital ­ iniciação", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            CriaUFCD("10746", "Segurança e Saúde no Trabalho – situações epidémicas/pandémicas", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)
            ' Counting each distinct code once, this step adds 1750 hours: 750 for the core units,
            ' 50 for 3803 and 3376, 500 for the twenty language units and 450 for the
            ' cross-cutting set. The repeated block adds another 450 if each call is counted.
            CriaUFCD("10759", "Teletrabalho", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 4)

        End Sub
    End Class
End Namespace
