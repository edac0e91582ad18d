Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Update step that registers the training units of two qualifications. Each CriaUFCD call passes
''' the qualification fields held in the five variables at that moment.
''' </summary>
Class Misi_2026009
  Inherits MisiHelper
  Implements IUpdateBD


  Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
    Get
      ' Returns the same BdItem.Local value for every instance, since the getter reads nothing but
      ' that enum member.
      Return BdItem.Local
    End Get
  End Property

  Public Overrides Function Version() As String
    ' The text is the class name's seven digits with a dot after the fourth: 2026009 becomes
    ' "2026.009".
    Return "2026.009"
  End Function

  Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
    Get
      ' Each read builds a new Date from the same constant parts, so successive reads of CreatedOn
      ' compare equal.
      Return New Date(2026, 5, 12, 15, 22, 0)
    End Get
  End Property

  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    ' Forwards pkEscola unchanged to the inherited MotherRun. Run does no other work, so its
    ' effect is whatever MotherRun does with that value.
    MotherRun(pkEscola)
  End Sub

  ''' <summary>
  ''' Has no branch or loop. Each run issues the same 67 CriaUFCD calls in source order, 36 with the
  ''' energy values and then 31 with the logistics values, with identical arguments every time.
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)

    ' cod, rvc, area, prf and nivel are shared by every call below until they are reassigned for
    ' the second qualification. rvc matches the first three characters of cod: "522RA125" gives
    ' "522".
    Dim cod As String = "522RA125"
    Dim rvc As String = "522"
    Dim area As String = "Eletricidade e Energia"
    Dim prf As String = "Técnico/a de Sistemas Eólicos e Fotovoltaicos"
    ' nivel is the only one of the five passed as an Integer; the others are strings. All five go
    ' in the same trailing positions of every call.
    Dim nivel As Integer = 4

    ' The third argument is either 25 or 45 in every call of this step. UC00034, UC00033 and
    ' UC00031 in this list also appear under logistics, with the same names and values.
    CriaUFCD("UC03075", "Prestar informação ao cliente para uma utilização eficiente de sistemas eólicos e fotovoltaicos", 25, cod, rvc, area, prf, nivel)
    ' Across the energy list the third argument is 25 in 14 calls and 45 in 22, so the values sum
    ' to 14 × 25 + 22 × 45 = 350 + 990 = 1340.
    CriaUFCD("UC03076", "Preparar e orçamentar a execução de uma instalação energética", 45, cod, rvc, area, prf, nivel)
    ' Codes here are not sorted: UC01172 falls between UC03076 and UC03077, so registration
    ' follows the order of these lines, not the numeric codes.
    CriaUFCD("UC01172", "Executar desenho técnico em CAD", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03077", "Executar desenho técnico de esquemas elétricos", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03078", "Executar desenho técnico simples de construção civil", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC01415", "Propor materiais e tratamentos", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03079", "Efetuar medições e controlo metrológico", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03080", "Executar operações de serralharia de bancada elementares", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03081", "Executar operações de maquinação no fabrico de peças", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03082", "Executar operações de ligação de peças", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03083", "Executar soldadura a arco elétrico", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03084", "Efetuar a manutenção de órgãos de máquinas e mecanismos", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03085", "Manobrar meios de elevação e transporte de grande porte", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03086", "Dimensionar componentes de circuitos elétricos", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03087", "Executar a montagem, reparação e ligação de quadro elétrico à rede", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC00668", "Executar a instalação de motores elétricos", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC01994", "Instalar e programar automatismos e autómatos", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03088", "Instalar sistemas de conversão de corrente elétrica", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC00649", "Executar instalações elétricas industriais", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC00493", "Executar trabalhos em altura em estruturas e plataformas", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03089", "Instalar sistemas solares fotovoltaicos", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03090", "Efetuar a manutenção e reparação de sistemas fotovoltaicos", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03091", "Instalar sistemas eólicos onshore", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03092", "Instalar sistemas eólicos offshore", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03093", "Efetuar a manutenção e reparação de sistemas eólicos", 45, cod, rvc, area, prf, nivel)
    ' UC03094 and the logistics UC02719 have names that differ only in the sector wording, yet
    ' they are separate codes, each passed once under its own qualification.
    CriaUFCD("UC03094", "Atuar em situações de segurança de pessoas e bens no setor da energia", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC00491", "Implementar as normas de segurança e saúde no trabalho em instalações de energia", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03097", "Executar trabalhos verticais em cordas", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03098", "Executar instalações elétricas residenciais", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC03099", "Instalar sistemas de domótica", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC01778", "Interagir em inglês no setor energético", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 45, cod, rvc, area, prf, nivel)
    ' Likewise UC03100 and the logistics UC02723 share their opening words but carry different
    ' codes and are passed separately.
    CriaUFCD("UC03100", "Adotar práticas de gestão da qualidade no setor da energia", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 45, cod, rvc, area, prf, nivel)
    ' UC00032 appears only in this list. The logistics list repeats UC00031 but not this code, so
    ' the energy qualification is the only one given UC00032.
    CriaUFCD("UC00032", "Elaborar o plano de negócios", 45, cod, rvc, area, prf, nivel)

    ' Reassigning here moves every following call to the logistics qualification. A call placed
    ' above this line would be registered with the energy fields instead. As before, rvc is the
    ' prefix of cod: "341RA108" gives "341".
    cod = "341RA108"
    ' rvc stays the first three characters of cod only as long as these two lines are changed
    ' together.
    rvc = "341"
    area = "Comércio"
    prf = "Técnico/a de Logística"
    ' nivel already holds 4, so this leaves the value unchanged. Altering only this 4 would change
    ' the logistics calls and leave the energy calls as they are.
    nivel = 4

    ' UC00033, UC00034 and UC00031 repeat entries from the energy list, here passed with the
    ' logistics fields.
    CriaUFCD("UC01155", "Prestar informação sobre o setor do comércio e serviços", 25, cod, rvc, area, prf, nivel)
    ' The repeated codes come in the order UC00033 then UC00034 here, the reverse of the energy
    ' list, where UC00034 precedes UC00033.
    CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC01803", "Planear a receção e a alocação das mercadorias em armazém", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC01806", "Implementar procedimentos administrativos de receção de mercadorias", 25, cod, rvc, area, prf, nivel)
    ' Across all 31 logistics calls the third argument is 25 in 11 and 45 in 20, summing to 275 +
    ' 900 = 1175.
    CriaUFCD("UC02701", "Utilizar sistemas de gestão de stocks", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02702", "Executar o processo de armazenagem da mercadoria em armazém", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02703", "Operar máquinas e equipamentos de armazém", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02704", "Movimentar e operar empilhadores", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02705", "Preparar encomendas", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02706", "Proceder à expedição de mercadorias", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02707", "Realizar a arrumação, proteção e acondicionamento da carga no transporte", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02708", "Executar o fecho administrativo das mercadorias expedidas", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC01810", "Implementar estratégias de gestão de stocks na logística", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02709", "Monitorizar o stock em armazém", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02710", "Monitorizar indicadores de operações logísticas", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02711", "Implementar a política de serviço ao cliente", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02712", "Implementar as normas de segurança e saúde no trabalho na logística", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02713", "Implementar medidas de prevenção de quebras nas operações logísticas", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02714", "Planear rotas de transporte de mercadorias", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02715", "Selecionar transportes para as operações logísticas", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02716", "Adotar práticas de sustentabilidade na logística", 25, cod, rvc, area, prf, nivel)
    ' UC02717 and UC02718 are two separate calls with distinct codes, so the logistics
    ' qualification receives both language units rather than one.
    CriaUFCD("UC02717", "Interagir em inglês em contexto logístico", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02718", "Interagir em língua estrangeira na logística", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02719", "Atuar em situações de segurança de pessoas e bens em logística", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02720", "Avaliar a qualidade na logística", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02721", "Utilizar tecnologias de informação na logística", 25, cod, rvc, area, prf, nivel)
    CriaUFCD("UC02722", "Implementar estratégias de logística verde e inversa", 45, cod, rvc, area, prf, nivel)
    CriaUFCD("UC01818", "Articular as estratégias de marketing com os processos logísticos", 45, cod, rvc, area, prf, nivel)
    ' This is the last call of the step. ChildRun ends right after it, so the logistics values in
    ' the five locals are not used again.
    CriaUFCD("UC02723", "Adotar práticas de gestão da qualidade em logística", 45, cod, rvc, area, prf, nivel)
  End Sub

End Class
End Namespace
