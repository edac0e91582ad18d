Namespace LorroTix
''' <summary>
''' Update step 2024.005. Bd, Version and CreatedOn return fixed values, and Run only hands pkEscola
''' to MotherRun.
''' </summary>
Friend Class Misi_2024005
  Inherits MisiHelper
  Implements IUpdateBD

  ''' <summary>
  ''' Returns the fixed enum member inovarMais on every read, and Misi_2024006 returns the same
  ''' member, so both steps target the same BdItem.
  ''' </summary>
  Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return InovarMais.Core.Shared.BdItem.inovarMais
    End Get
  End Property

  ''' <summary>
  ''' The shown steps use the values 2024.002 through 2024.009, one per class.
  ''' </summary>
  Public Overrides Function Version() As String
    ' Version overrides a MisiHelper function, while Bd and CreatedOn implement IUpdateBD
    ' directly. The string is a literal and is not derived from CreatedOn, so the two must be
    ' changed separately.
    Return "2024.005"
  End Function

  ''' <summary>
  ''' A new Date is built from fixed components on each read, with no time zone attached, so every
  ''' read returns an equal value.
  ''' </summary>
  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2024, 8, 26, 10, 55, 0)
    End Get
  End Property

  ''' <summary>
  ''' This is the IUpdateBD.Run implementation. Nothing happens before or after the forwarded call,
  ''' so whatever is done with pkEscola is decided by MotherRun.
  ''' </summary>
  Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  ''' <summary>
  ''' Every call passes the same qualification 861363, area 861, area name, qualification name and
  ''' final 4. Only the code, name and hours vary. Hours are always 25 or 50. There are 88 calls: 28
  ''' of 50 hours and 60 of 25, 2900 hours in all. pkEscola is not used.
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' Arguments are code, name, hours, qualification code, area code, area name, qualification
    ' name, then the final number. Codes are passed as text.
    CriaUFCD("9876", "Organização do serviço de bombeiros", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9877", "Tecnologias de base na atividade de bombeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9878", "Segurança e saúde no trabalho na atividade de bombeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9876 to 9879 open the list at 25 hours each, 100 hours before the first 50-hour unit.
    CriaUFCD("9879", "Combustão, propagação e métodos de extinção", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' First 50-hour unit. Hours are the third argument and are set per call, even inside a
    ' numbered run such as 9876 to 9888.
    CriaUFCD("9880", "Disposição construtiva dos edifícios e redes técnicas", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9881", "Manobras de bombas e linhas de mangueira", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9882", "Manobras de escadas", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9883", "Extinção de incêndios urbanos - iniciação", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9884", "Manobras de ventilação tática", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9885", "Manobras de busca, salvamento e evacuação", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9886 is the only 25-hour unit between 9880 and 9887.
    CriaUFCD("9886", "Manobras de sobrevivência", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9887", "Extinção de incêndios rurais - iniciação", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' The run from 9876 to 9888 has 13 calls: four at 25, six at 50, then 25, 50 and 25. That
    ' gives 7 of 50 and 6 of 25, so 350 + 150 = 500 hours.
    CriaUFCD("9888", "Extinção de incêndios em meios de transporte e locais de risco agravado", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 8530 and 8531 lie outside the 98xx run but take the same firefighter qualification. Area
    ' arguments are given per call, not per block.
    CriaUFCD("8530", "Sistema Integrado de Emergência Médica (SIEM), Abordagem à Vítima e Reanimação", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("8531", "Abordagem pré-hospitalar básica às emergências médicas e de trauma", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' Names use both '-' and '–' before the level word; compare 9889 here with 9910. Names are
    ' passed exactly as typed, so retyping a dash changes the argument.
    CriaUFCD("9889", "Salvamento rodoviário – iniciação", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9890", "Manobras de desencarceramento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9891 and 9892 are 50 hours, while 9889, 9890 and 9893 around them are 25. Their
    ' desenvolvimento counterparts, 9912 and 9913, are also 50.
    CriaUFCD("9891", "Escoramentos em edificado - iniciação", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9892", "Salvamentos em grande ângulo - iniciação", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9893", "Acidentes com matérias perigosas - iniciação", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9894", "Intervenção em acidentes graves e catástrofes", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9895", "Cultura administrativa e desenvolvimento profissional na atividade de bombeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9896", "Aplicação de cartografia", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9897", "Fundamentos de segurança contra incêndio em edifícios", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9898", "Relações públicas e atendimento ao público na atividade de bombeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 3127 and 5377 are four-digit codes far below the 98xx run, and both carry 50 hours. Codes
    ' are strings, so each is passed exactly as written, with no padding or numeric conversion at
    ' the call.
    CriaUFCD("3127", "Prevenção de incêndios rurais", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("5377", "Fogo controlado - apoio", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9899 was also passed in 2024.002 with empty area and qualification. This call passes it
    ' again with 861363 and 861.
    CriaUFCD("9899", "Primeiros socorros psicológicos", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 4427 and 5373 interleave with 9899 and 9900, so this stretch of the list follows no code
    ' order.
    CriaUFCD("4427", "Ecossistemas florestais", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9900", "Preservação de meios de prova", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("5373", "Psicossociologia do trabalho", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9924 appears here, ahead of 9901, while 9923 and 9925 come after 9922 further down. A code
    ' can't be found by its expected position in the run.
    CriaUFCD("9924", "Reconhecimento e avaliação da situação em incêndios rurais", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9901", "Telecomunicações - iniciação", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9902 and 9905 are the only 50-hour units among the driving units 9902 to 9905 and 11046.
    CriaUFCD("9902", "Condução de embarcações de socorro na atividade de bombeiro", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9903", "Condução defensiva na atividade de bombeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9904", "Condução em marcha de emergência na atividade de bombeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9905", "Condução fora de estrada na atividade de bombeiro", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9906", "Socorrismo básico", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9907 is the desenvolvimento level of 9893, and both are 25 hours. The escoramentos and
    ' grande ângulo pairs, by contrast, are 50 at both levels.
    CriaUFCD("9907", "Acidentes com matérias perigosas - desenvolvimento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9908", "Métodos e técnicas pedagógicas de instrução/treino na atividade de bombeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' Level words don't set hours. Urban extinction is 50 at iniciação (9883) but 25 here and at
    ' avançado (9914). Rural extinction is 50 at iniciação (9887) and 25 at 9911 and 9915.
    CriaUFCD("9909", "Extinção de incêndios urbanos - desenvolvimento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9910", "Salvamento rodoviário - desenvolvimento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9911", "Extinção de incêndios rurais - desenvolvimento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9912", "Escoramentos em edificado - desenvolvimento", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9913", "Salvamentos em grande ângulo - desenvolvimento", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9914", "Extinção de incêndios urbanos - avançado", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9915", "Extinção de incêndios rurais - avançado", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9916", "Telecomunicações - desenvolvimento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9917", "Gestão inicial de operações", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9918", "Liderança na atividade de bombeiro - iniciação", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9919", "Telecomunicações - avançado", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9920", "Liderança na atividade de bombeiro - desenvolvimento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9921 uses '–' before avançado, while 9918 and 9920 use '-', so the three leadership names
    ' differ by more than the level word.
    CriaUFCD("9921", "Liderança na atividade de bombeiro – avançado", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9922", "Planeamento e antecipação em incêndios rurais", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 11046 has five digits and sits between 9922 and 9923. Calls are not in code order.
    CriaUFCD("11046", "Condução fora de estrada – veículos ligeiros", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9924 was passed earlier, so only 9922, 9923 and 9925 sit together here, with 11046 between
    ' the first two.
    CriaUFCD("9923", "Segurança e comportamento do incêndio rural", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9925 and its desenvolvimento counterpart 9939 both use '–', but their hours differ: 50 here,
    ' 25 there.
    CriaUFCD("9925", "Organização jurídica, administrativa e operacional dos corpos de bombeiros – iniciação", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9926", "Gestão de operações em incêndios urbanos - iniciação", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9927", "Gestão de operações em incêndios rurais - iniciação", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9928", "Gestão de operações em acidentes multivítimas e em matérias perigosas", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9929", "Operações aéreas na supressão de incêndios rurais - iniciação", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9930 uses '–' while its iniciação counterpart 9929 uses '-'. Both are 25 hours.
    CriaUFCD("9930", "Operações aéreas na supressão de incêndios rurais – desenvolvimento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 10180 takes the slot between 9930 and 9932, and no call in this step passes 9931.
    CriaUFCD("10180", "Logística nas operações de socorro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9932", "Técnicas de apoio à decisão na gestão de operações", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9933", "Gestão de recursos humanos no corpo de bombeiros", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9934", "Conceção e gestão de exercícios na atividade de bombeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9935 to 9938 are four consecutive 50-hour units, 200 hours in all. Only 9938 uses '-' in its
    ' name; the other three use '–'.
    CriaUFCD("9935", "Posto de comando operacional – iniciação", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9936", "Gestão de operações em incêndios urbanos – desenvolvimento", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9937", "Gestão de operações em incêndios rurais – desenvolvimento", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9938", "Gestão de operações em incêndios rurais - avançado", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9939", "Organização jurídica, administrativa e operacional dos corpos de bombeiros – desenvolvimento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9940", "Gestão operacional na atividade de bombeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' From 7852 on, the list carries general units under the same firefighter qualification:
    ' entrepreneurship, job search, personal finance, data protection and remote work.
    CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 7853 and 7855 are 50 hours, while 7852 and 7854 are 25. The general block from 7852 to 10759
    ' has 16 calls: 5 of 50 (7853, 7855, 9821, 9823, 9825) and 11 of 25, so 250 + 275 = 525 hours.
    CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9820", "Planeamento e gestão do orçamento familiar", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9821", "Produtos financeiros básicos", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 9822 and 9825 are separate units with similar names: 9822 is 25 hours and 9825 is 50.
    CriaUFCD("9822", "Poupança – conceitos básicos", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9823", "Crédito e endividamento", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9824", "Funcionamento do sistema financeiro", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("9825", "Poupança e suas aplicações", 50, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    CriaUFCD("10672", "Introdução à utilização e proteção dos dados pessoais", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 10746 capitalises 'Segurança e Saúde no Trabalho', while 9878 writes it in lower case. The
    ' names are distinct strings and are passed as typed.
    CriaUFCD("10746", "Segurança e Saúde no Trabalho – situações epidémicas/pandémicas", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
    ' 10759 was passed in 2024.004 under qualification 346035, area 346. Here it is passed again
    ' with 861363 and 861.
    CriaUFCD("10759", "Teletrabalho", 25, "861363", "861", "Proteção de Pessoas e Bens", "Bombeiro/a", 4)
  End Sub

End Class

End Namespace
