Namespace LorroTix
''' <summary>
''' An update step for the professional database that registers the training units of two vocational
''' courses. Friend limits it to the assembly, so only code in the same assembly can refer to it.
''' </summary>
Friend Class Misi_2026015

    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Only a Get is declared, so the value cannot be set from outside. The brackets in [Shared]
    ''' are needed because Shared is a Visual Basic keyword. The Implements clause binds the
    ''' property to IUpdateBD.Bd, so code that holds this object as IUpdateBD reads the same value
    ''' as code that holds it as Misi_2026015.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.[Shared].BdItem Implements IUpdateBD.Bd
        Get
            ' Ties this step to the BD_PROFISSIONAL database item through the IUpdateBD contract.
            ' It always returns this one item.
            Return InovarMais.Core.[Shared].BdItem.BD_PROFISSIONAL
        End Get
    End Property

    ''' <summary>
    ''' Version comes from MisiHelper through Overrides, while Bd, CreatedOn and Run come from
    ''' IUpdateBD through Implements. The string is a literal, so renaming the class does not change
    ''' it. The class name and this string have to be kept in step by hand.
    ''' </summary>
    Public Overrides Function Version() As String
        ' Carries the same digits as the class name, with a dot added: Misi_2026015 and
        ' "2026.015". The part after the dot is zero-padded to three digits, so text order and
        ' numeric order agree. For example, "2026.015" sorts after "2026.014" and before
        ' "2026.100".
        Return "2026.015"
    End Function

    ''' <summary>
    ''' The Date arguments are in year, month, day, hour, minute and second order. Each read builds
    ''' a new Date from the same literals, so two reads always compare equal. A value out of range
    ''' would throw ArgumentOutOfRangeException when the property is read, not when the class is
    ''' loaded.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A fixed literal, not the time of the run, so every database reports the same
            ' CreatedOn. The Date constructor used here gives Unspecified kind, with no time zone
            ' attached.
            Return New Date(2026, 8, 13, 17, 26, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run forwards pkEscola unchanged and returns only when MotherRun returns. It has no Try
    ''' block, so any exception raised inside MotherRun reaches whoever called Run.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run goes through the inherited MotherRun with the same pkEscola instead of calling
        ' ChildRun itself. ChildRun is the member this class overrides from MisiHelper.
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The two course blocks run one after the other in a single pass. Neither call is wrapped, so
    ''' if the pastry block throws, the farming block is not reached.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The two blocks share no variables in this class. Each declares its own keys, names and
        ' type constant, so nothing in this file ties one block's values to the other's.
        CriarUcsCEF_Pasteleiro()
        ' This call starts only after the pastry method has returned normally. By then all 39
        ' pastry calls have been made, including those for UC00031, UC00032 and UC00034, which
        ' this method passes again under course 621.
        CriarUcsCEF_OperadorProducaoAgricola()
    End Sub

    ''' <summary>
    ''' Registers the pastry and bakery units under course 541 and parent 541RA131. There are 39
    ''' calls, 18 of 50 hours and 21 of 25 hours. That gives 900 + 525 = 1425 hours and 81 + 47.25 =
    ''' 128.25 credits, which matches 1425 × 0.09. Calls are kept in ascending code order, so a
    ''' repeated code sits next to its twin and is easy to see.
    ''' </summary>
    Private Sub CriarUcsCEF_Pasteleiro()
        ' A local Const is visible only inside this method. The farming method declares its own
        ' PK_CURSO with a different value, and neither method can see the other's. The value is a
        ' string literal, so CriaUFCD receives the text "541", not a number.
        Const PK_CURSO = "541"
        ' The parent key begins with the course key, as "541RA131" starts with "541". Every call
        ' passes the two side by side, so moving these units to another course means changing both
        ' constants together.
        Const PK_UFCD_MAE = "541RA131"
        ' The course and parent names go with every call next to the keys. Keeping them in
        ' constants means a rename is one edit here, not one per call.
        Const nome_curso = "Indústrias Alimentares"
        ' Nothing in this method ties nome_ufcd_mae to PK_UFCD_MAE, or nome_curso to PK_CURSO,
        ' except that each call passes them side by side. Whatever text is written here reaches
        ' CriaUFCD exactly as given, slashes and spaces included.
        Const nome_ufcd_mae = "Pasteleiro/a - Padeiro/a"
        ' Every call in both methods passes this constant together with True, so all units in this
        ' step get the same type and flag. Changing the constant changes the whole block. To give
        ' a single unit a different type, that one call needs its own value.
        Const TIPO_COMPETENCIA_TRANSVERSAL = 2

        ' UC pasteleiro
        ' Curso Pasteleiro/pasteleira padeiro/padeira - CEF 541
        ' PK_UFCD_MAE = "541RA131"
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The last argument is the credit value, and in every call in this file it follows the
        ' hours at 0.09 credits per hour. For example, 50 hours gives 50 × 0.09 = 4.5 and 25 hours
        ' gives 25 × 0.09 = 2.25. Nothing here works one out from the other, so a change to the
        ' hours needs the matching change to the credits on the same call.
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The arguments run in this order: code, title, hours, parent key, course key, course
        ' name, parent name, type, flag, credits. The parent key comes before the course key and
        ' both are text, so the compiler will not catch the two swapped. The same holds for the
        ' two names.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' UC00034 has a twin in the farming block with the same title, 50 hours and 4.5 credits.
        ' UC00033, just above it, is passed by the pastry block alone.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' This is the first 25-hour unit in the block, so its credits drop to 2.25. Of the nine
        ' calls before UC03183, the four before this one are 50 hours, and this one and the four
        ' after it are 25.
        CriaUFCD("UC00035", "Desenvolver competências pessoais e criativas", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' The codes jump from UC00035 to UC00039, and only the codes written here are passed on.
        ' This hotel and restaurant safety unit is 25 hours, the same as the agricultural safety
        ' unit UC05213 under the other course.
        CriaUFCD("UC00039", "Implementar as normas de segurança e saúde no trabalho em hotelaria e restauração", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Codes are "UC" followed by five zero-padded digits, so comparing them as text gives the
        ' same order as comparing the numbers: "UC00039" < "UC00371" < "UC00593". That is why the
        ' ascending order can be checked with a plain string sort.
        CriaUFCD("UC00371", "Atender e assistir o cliente e gerir reclamações", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' The two customer-facing units, UC00371 and this one, are 25 hours each: 50 hours and 4.5
        ' credits together.
        CriaUFCD("UC00593", "Implementar as regras de cortesia, etiqueta e protocolo no atendimento ao cliente", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' After this call the block has nine units, four of 50 hours and five of 25. That is 200 +
        ' 125 = 325 hours and 18 + 11.25 = 29.25 credits, which equals 325 × 0.09.
        CriaUFCD("UC00596", "Implementar os princípios de nutrição e dietética", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' From here to the end of the method the codes run UC03183 to UC03212 one after another,
        ' 30 calls. Together with the nine calls above, that makes the 39 in this block.
        CriaUFCD("UC03183", "Implementar as normas de segurança alimentar em pastelaria e padaria", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' UC03183 and UC03184 open the run with two 50-hour units, 100 hours and 9 credits
        ' together. The pastry food-safety unit UC03183 is 50 hours, while the general food-safety
        ' unit UC05376 in the farming block is 25. They are separate codes and each keeps its own
        ' hours.
        CriaUFCD("UC03184", "Organizar o serviço de pastelaria e padaria", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' There are two leavened-dough units, this one for bread and UC03187 for pastry, both 25
        ' hours. The puff-pastry unit UC03186 sits between them only because of code order.
        CriaUFCD("UC03185", "Confecionar massas lêvedas de panificação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Puff pastry is 50 hours, twice the leavened-dough units on either side, so its credits
        ' are 4.5 against their 2.25.
        CriaUFCD("UC03186", "Confecionar massas folhadas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03187", "Confecionar massas lêvedas de pastelaria", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Fine pastry is 50 hours. The three units after it, UC03189 to UC03191, are 25 hours
        ' each, 75 hours and 6.75 credits together.
        CriaUFCD("UC03188", "Confecionar pastelaria fina", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03189", "Confecionar massas para bolos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03190", "Confecionar bolos secos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03191", "Confecionar salgados", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Special bread doughs take 50 hours, against 25 for the basic bread dough UC03185 and 25
        ' for regional breads UC03196.
        CriaUFCD("UC03192", "Confecionar massas especiais de panificação", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03193", "Confecionar pastas e entremeios", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Desserts are 50 hours and sit between two 25-hour units, so hours do not follow position
        ' in the list. Each call states its own hours.
        CriaUFCD("UC03194", "Confecionar sobremesas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03195", "Confecionar pastelaria e doçaria conventual", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Regional breads are 25 hours, like the basic bread dough unit UC03185.
        CriaUFCD("UC03196", "Confecionar pães regionais", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03197", "Confecionar massas cozidas", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' UC03198 to UC03200 are three 50-hour units in a row: 150 hours and 13.5 credits.
        CriaUFCD("UC03198", "Confecionar queijadas e tartes", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03199", "Confecionar pastéis", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03200", "Modelar e decorar em pastelaria", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' After UC03201 the block has 28 units. The first nine give 325 hours, and the 19 from
        ' this run (nine of 50 and ten of 25) give 700. That totals 1025 hours and 1025 × 0.09 =
        ' 92.25 credits. This dietetic bread unit is 25 hours, like the nutrition unit UC00596.
        CriaUFCD("UC03201", "Confecionar padaria dietética e funcional", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' The English unit and the other foreign-language unit are 50 hours each, like the English
        ' unit UC05447 in the farming block.
        CriaUFCD("UC03202", "Interagir em inglês no setor da pastelaria e padaria", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' This title differs from UC03202 only in the language it names, and both are 50 hours.
        ' The two are told apart by code, since nothing in this file compares titles.
        CriaUFCD("UC03203", "Interagir em língua estrangeira no setor da pastelaria e padaria", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Decorative work in bread is 25 hours, and the sugar work unit after it is 50.
        CriaUFCD("UC03204", "Executar trabalhos artísticos em pão", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03205", "Executar trabalhos em açúcar", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03206", "Confecionar bombons", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Wedding cakes and cake design (UC03210) are 50 hours each. The shop-window decoration
        ' unit UC03208 between them is 25.
        CriaUFCD("UC03207", "Confecionar e decorar bolos de noiva", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03208", "Decorar vitrinas de pastelaria e padaria", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03209", "Confecionar Pastelaria de inovação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03210", "Executar cake design", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Christmas pastry is 25 hours, the same as the chocolate unit that closes the block.
        CriaUFCD("UC03211", "Confecionar pastelaria de Natal", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' This is the last call of the block. The run from UC03183 to UC03212 ends with 14 units
        ' of 50 hours and 16 of 25: 700 + 400 = 1100 hours and 63 + 36 = 99 credits. Adding the
        ' first nine gives 325 + 1100 = 1425 hours and 29.25 + 99 = 128.25 credits.
        CriaUFCD("UC03212", "Confecionar trabalhos em chocolate", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
    End Sub

    ''' <summary>
    ''' Registers the agricultural and livestock production units under course 621 and parent
    ''' 621RA244, in 216 calls in ascending code order. UC00031, UC00032 and UC00034 are also
    ''' registered by the pastry block, each time with the other course and parent keys. Within this
    ''' step a code alone does not single out one call; the code together with the two keys does.
    ''' </summary>
    Private Sub CriarUcsCEF_OperadorProducaoAgricola()
        ' As in the pastry block, a rename here touches one line rather than 216 calls.
        Const nome_curso = "Produção Agrícola e Animal"
        ' Here the name constants come before the keys, the reverse of the pastry method. The
        ' order of local Const lines has no effect, because each value is fixed and every call
        ' reads them by name.
        Const nome_ufcd_mae = "Operador/a de Produção Agropecuária"
        ' Like the pastry course key, this is a string literal seen only by this method. Nothing
        ' links "621" to the names above except the calls that pass them together.
        Const PK_CURSO = "621"
        ' Same shape as the pastry parent key: "621RA244" begins with the course key "621", and
        ' the pair must change together.
        Const PK_UFCD_MAE = "621RA244"
        ' The pastry method declares a constant with the same name and the same value, 2. The two
        ' are independent, so changing one leaves the other block at 2.
        Const TIPO_COMPETENCIA_TRANSVERSAL = 2

        ' Operador de produção agrícola e animal (com excepções)
        ' CEF 2023 - todas as UC comuns com agrícola minus
        ' 1541,1543,2541,2543,3532,3533,3541
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' UC00032 matches the pastry call for the same code in title, 50 hours and 4.5 credits. If
        ' the title or hours of a shared code change, both methods need the same edit, because
        ' each call carries its own copy of the values.
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The list goes from UC00032 straight to UC00034, and UC00033 is left to the pastry block.
        ' After the three shared codes the list moves on to UC00248.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The two artificial intelligence units, this one and UC05380, are 25 hours each.
        CriaUFCD("UC00248", "Utilizar ferramentas da inteligência artificial na organização", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' The two fire-prevention units, UC01556 and UC01557, are 50 hours each: 100 hours and 9
        ' credits together.
        CriaUFCD("UC01556", "Prevenir a ocorrência de incêndios rurais", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC01557", "Prevenir incêndios florestais e rurais na interface urbano-florestal", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Crop protection here is 50 hours, while the four plant protection product units, UC04207
        ' to UC04210, are 25 hours each.
        CriaUFCD("UC01562", "Implementar processos e métodos de proteção fitossanitária das culturas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The apiary set-up and marketing units sit here because of their codes, far from the
        ' bee-keeping run UC05271 to UC05278 further down. The list is sorted by code, not grouped
        ' by subject.
        CriaUFCD("UC01563", "Planear e efetuar a instalação de apiários", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC01564", "Planear e implementar estratégias de comercialização para os produtos apícolas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03233", "Implementar ferramentas de gestão da qualidade", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Preserves, jams and candied fruit take 25 hours, 2.25 credits.
        CriaUFCD("UC03259", "Supervisionar e executar a preparação de doces, compotas, geleias, marmelada e frutos cristalizados", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' UC03422 to UC03454 hold seven horse-related units of 25, 25, 50, 25, 25, 50 and 50
        ' hours: 250 hours and 22.5 credits in all. The horse insemination unit UC05270 comes much
        ' later, by code.
        CriaUFCD("UC03422", "Planear e executar o maneio diário do cavalo", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03423", "Executar e monitorizar a alimentação do cavalo", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03426", "Implementar o plano de biossegurança em centros equestres e explorações agropecuárias", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03427", "Implementar medidas de profilaxia médica e medidas terapêuticas em centros e explorações equestres", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03429", "Auxiliar e colaborar nas atividades de reprodução de cavalos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03430", "Planear e monitorizar o transporte de cavalos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03454", "Colaborar no processo de ferrar o cavalo", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Safe tractor driving is 50 hours, and so is the tractor-with-trailer unit UC05280
        ' further down. They are separate codes, and both are passed.
        CriaUFCD("UC03467", "Conduzir e operar o trator em segurança (COTS)", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Each power-tool pair puts the maintenance unit before the operating unit. The chainsaw
        ' pair is 25 then 50 hours and the brush cutter pair 25 then 50; the forestry equipment
        ' pair is 50 and 50.
        CriaUFCD("UC03475", "Executar operações de manutenção da motosserra e equipamentos de trabalho", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03476", "Operar a motosserra em segurança", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Felling trees in difficult conditions, at 25 hours, falls between the chainsaw pair and
        ' the brush-cutter pair only because of its code.
        CriaUFCD("UC03477", "Executar o abate de árvores em situação difícil", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03478", "Executar operações de manutenção da motorroçadora", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC03479", "Operar a motorroçadora em segurança", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03480", "Executar operações de manutenção de equipamentos motomanuais florestais", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC03481", "Operar equipamentos motomanuais florestais em segurança", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Cutting up trees with a chainsaw is 50 hours. The eight forestry power-tool units,
        ' UC03475 to UC03482, come to 25 + 50 + 25 + 25 + 50 + 50 + 50 + 50 = 325 hours and 29.25
        ' credits.
        CriaUFCD("UC03482", "Executar o desmanche de árvores com motosserra", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The general irrigation and drainage unit is 50 hours, the same figure as the
        ' crop-specific irrigation units further down.
        CriaUFCD("UC04190", "Planear e implementar sistemas de rega e de drenagem", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' UC04196 and then UC04204 to UC04206 are four pest units of 50 hours each: 200 hours and
        ' 18 credits.
        CriaUFCD("UC04196", "Implementar o plano de gestão de pragas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC04204", "Administrar produtos biocidas e utilizar outros dispositivos no controlo de pragas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC04205", "Colaborar na gestão de equipas e implementar medidas da qualidade e de valorização comercial no plano de controlo de pragas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC04206", "Implementar métodos e técnicas específicas de gestão de pragas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The four plant protection product units, UC04207 to UC04210, are 25 hours each, against
        ' 50 for the pest management units just above.
        CriaUFCD("UC04207", "Distribuir e comercializar produtos fitofarmacêuticos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC04208", "Aplicar produtos fitofarmacêuticos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC04209", "Efetuar a venda responsável de produtos fitofarmacêuticos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC04210", "Aplicar produtos fitofarmacêuticos com equipamentos de pulverização manual", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Machinery maintenance appears twice under different codes: UC05201 here and UC05285
        ' below. The titles use the same words in a different order, both are 50 hours, and both
        ' calls are passed.
        CriaUFCD("UC05201", "Monitorizar e executar operações de manutenção de equipamentos e máquinas agrícolas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05207", "Executar a identificação, marcação e o registo de animais", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Agricultural workplace safety is 25 hours, the same as the hotel and restaurant safety
        ' unit UC00039 in the pastry block.
        CriaUFCD("UC05213", "Implementar as normas de segurança e saúde no trabalho agrícola", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' The twelve codes from UC05215 to UC05226 cover cattle, plus transport and welfare for
        ' ruminants and equines. Eight are 50 hours and four are 25: 400 + 100 = 500 hours and 45
        ' credits.
        CriaUFCD("UC05215", "Monitorizar e executar operações de manutenção das instalações e equipamentos e de gestão de efluentes em bovinicultura", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05216", "Realizar e monitorizar a ordenha de bovinos de leite", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05217", "Executar e monitorizar a alimentação de um efetivo bovino", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Cattle reproduction planning is 25 hours. The matching plans for sheep and goats
        ' (UC05230), rabbits (UC05239), poultry (UC05249) and pigs (UC05261) are 50.
        CriaUFCD("UC05218", "Implementar e monitorizar o plano de reprodução de um efetivo bovino", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05219", "Implementar medidas higiossanitárias e o plano de profilaxia médica em um efetivo bovino", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Short- and long-duration transport come in pairs of 25 hours each for every species
        ' group: ruminants and equines here, then ovines and caprines, rabbits, poultry and pigs
        ' below. The separate horse transport unit UC03430 above is 50 hours.
        CriaUFCD("UC05220", "Planear e monitorizar o transporte de curta duração de ruminantes e equinos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Each short- and long-duration transport pair comes to 50 hours and 4.5 credits, this one
        ' for ruminants and equines and each species pair below.
        CriaUFCD("UC05221", "Planear e monitorizar o transporte de longa duração de ruminantes e equinos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' The integrated and organic production pair, here UC05222 and UC05223, is 50 hours each.
        ' Sheep and goats, rabbits, poultry and pigs follow the same shape further down.
        CriaUFCD("UC05222", "Realizar a bovinicultura em modo produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05223", "Efetuar as operações de gestão de um efetivo bovino em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The animal welfare units are all 25 hours: this one and those for rabbits, broilers,
        ' breeders, laying hens and pigs.
        CriaUFCD("UC05224", "Implementar e monitorizar as normas de proteção e bem-estar animal de ruminantes e equinos nos locais de criação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Cattle insemination has two 50-hour units, planning here and evaluation in UC05226. Pigs
        ' have a matching pair in UC05263 and UC05264.
        CriaUFCD("UC05225", "Implementar o plano de inseminação artificial em bovinos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05226", "Avaliar e monitorizar a eficiência reprodutiva e inseminação artificial em bovinos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The sheep and goat units, UC05227 to UC05236, are eight of 50 hours and two transport
        ' units of 25: 400 + 50 = 450 hours and 40.5 credits.
        CriaUFCD("UC05227", "Monitorizar e executar operações de manutenção das instalações e equipamentos e de gestão de efluentes em ovinos e caprinos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05228", "Realizar e monitorizar a ordenhar de ovinos e caprinos de leite", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05229", "Executar e monitorizar a alimentação de um efetivo de ovinos e caprinos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05230", "Implementar e monitorizar o plano de reprodução em um efetivo de ovinos e caprinos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05231", "Implementar medidas higiossanitárias e o plano de profilaxia médica em um efetivo ovino e caprino", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05232", "Planear e monitorizar o transporte de curta duração de ovinos e caprinos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05233", "Planear e monitorizar o transporte de longa duração de ovinos e caprinos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05234", "Implementar o plano de inseminação artificial em ovinos e caprinos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05235", "Realizar a ovinicultura e caprinicultura em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05236", "Realizar ovinicultura e a caprinicultura em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The rabbit units, UC05237 to UC05246, are seven of 50 hours and three of 25 (two
        ' transport, one welfare): 350 + 75 = 425 hours and 38.25 credits.
        CriaUFCD("UC05237", "Monitorizar e executar operações de manutenção das instalações e equipamentos e de gestão de efluentes em cunicultura", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05238", "Executar e monitorizar a alimentação de um efetivo cunícola", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05239", "Implementar e monitorizar o plano de reprodução de um efetivo cunícola", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05240", "Implementar medidas higiossanitárias e o plano de profilaxia médica em um efetivo cunícola", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05241", "Implementar o plano de inseminação artificial em coelhos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05242", "Planear e monitorizar o transporte de curta duração de coelhos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05243", "Planear e monitorizar o transporte de longa duração de coelhos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05244", "Realizar a cunicultura em modo produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05245", "Realizar a cunicultura em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05246", "Implementar e monitorizar as normas de proteção e bem-estar animal de coelhos nos locais de criação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' The poultry units, UC05247 to UC05258, are seven of 50 hours and five of 25 (two
        ' transport, three welfare): 350 + 125 = 475 hours and 42.75 credits.
        CriaUFCD("UC05247", "Monitorizar e executar operações de manutenção das instalações e equipamentos e de gestão de efluentes em avicultura", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05248", "Executar e monitorizar a alimentação de um efetivo avícola", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05249", "Implementar e monitorizar o plano de reprodução de um efetivo avícola", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05250", "Implementar medidas higiossanitárias e o plano de profilaxia médica em um efetivo avícola", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05251", "Realizar a produção de pintos do dia", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05252", "Planear e monitorizar o transporte de curta duração de aves", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05253", "Planear e monitorizar o transporte de longa duração de aves", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05254", "Implementar e monitorizar as normas de proteção e bem-estar animal de frangos nos locais de criação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05255", "Realizar a avicultura em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05256", "Realizar a produção de aves em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05257", "Implementar e monitorizar as normas de proteção e bem-estar animal de aves reprodutoras, perus, patos, codornizes, avestruzes nos locais de criação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05258", "Implementar e monitorizar as normas de proteção e bem-estar animal de galinhas poedeiras nos locais de criação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' The pig units, UC05259 to UC05269, are eight of 50 hours and three of 25 (two transport,
        ' one welfare): 400 + 75 = 475 hours and 42.75 credits, the same total as poultry.
        CriaUFCD("UC05259", "Monitorizar e executar operações de manutenção das instalações e equipamentos e de gestão de efluentes em suinicultura", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05260", "Executar e monitorizar a alimentação de um efetivo de suínos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05261", "Implementar e monitorizar o plano de reprodução de um efetivo de suínos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05262", "Implementar medidas higiossanitárias e o plano de profilaxia médica em um efetivo de suínos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05263", "Realizar operações de inseminação artificial em suínos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05264", "Avaliar e monitorizar a eficiência reprodutiva e inseminação artificial em suínos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05265", "Planear e monitorizar o transporte de curta duração de suínos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05266", "Planear e monitorizar o transporte de longa duração de suínos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05267", "Realizar a suinicultura em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05268", "Realizar a suinicultura em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05269", "Implementar e monitorizar as normas de proteção e bem-estar animal de suínos nos locais de criação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Horse insemination, at 50 hours, follows the pig run only because of its code. The other
        ' horse units are at UC03422 to UC03454.
        CriaUFCD("UC05270", "Realizar operações de inseminação artificial em cavalos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The bee-keeping units UC05271 to UC05278 are all 50 hours, as are the apiary units
        ' UC01563 and UC01564 earlier in the list.
        CriaUFCD("UC05271", "Executar e monitorizar a alimentação e implementar medidas profiláticas em colónias de abelhas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The eight bee-keeping units add up to 8 × 50 = 400 hours and 36 credits.
        CriaUFCD("UC05272", "Efetuar o povoamento e a multiplicação de colónias de abelhas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05273", "Implementar os métodos de criação e introdução de rainhas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05274", "Implementar medidas de profilaxia sanitária e medidas terapêuticas em apiários", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05275", "Executar as operações de extração e processamento do mel e de outros produtos apícolas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05276", "Implementar processos de embalamento e armazenamento de mel e de outros produtos apícolas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05277", "Produzir e valorizar os produtos derivados do mel", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05278", "Implementar as operações de higienização e conservação das instalações apícolas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The road traffic code unit is 25 hours, and the two tractor and machinery units after it
        ' are 50 each.
        CriaUFCD("UC05279", "Aplicar as regras do Código da Estrada", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05280", "Conduzir o trator com reboque e máquinas agrícola", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05281", "Monitorizar e executar operações de manutenção e regulação de tratores e máquinas agrícolas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Soil mobilisation, sowing and fertilisation are 25 hours each here, 75 hours in all. The
        ' later set, UC05436 to UC05438, comes to 50 + 25 + 25 = 100.
        CriaUFCD("UC05282", "Implementar os processos e métodos de mobilização do solo", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05283", "Implementar os processos e métodos de sementeira e plantação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05284", "Executar operações de correção e fertilização do solo", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05285", "Monitorizar e executar operações de manutenção de máquinas e equipamentos agrícolas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Integrated and organic production for the whole farm, UC05286 and UC05287, are 50 hours
        ' each. They sit beside the per-species and per-crop integrated and organic units, not in
        ' their place.
        CriaUFCD("UC05286", "Implementar o modo de produção integrado na exploração agropecuária", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05287", "Implementar o modo de produção biológico na exploração agropecuária", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The olive and olive-oil units, UC05288 to UC05297, are all 50 hours.
        CriaUFCD("UC05288", "Realizar e monitorizar a cultura do olival", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The ten olive units give 10 × 50 = 500 hours and 45 credits. Olives have their base,
        ' integrated and organic units at 50 hours, where the arable crops have theirs at 25.
        CriaUFCD("UC05289", "Realizar cultura do olival em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05290", "Realizar e monitorizar a cultura do olival em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05291", "Implementar e monitorizar as atividades de nutrição e fertilização do olival", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05292", "Realizar e monitorizar as atividades de rega e drenagem do olival", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05293", "Realizar a propagação, condução e poda do olival", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05294", "Implementar medidas de controlo biológico e cultural na gestão de pragas, doenças e infestantes do olival", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05295", "Implementar as práticas culturais e de certificação de um olival", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05296", "Efetuar a análise sensorial do azeite", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05297", "Efetuar a extração de azeite", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Forage planning and forage cutting equipment are 25 hours each. The forage harvest unit
        ' and the base, integrated and organic meadow units after them are 50.
        CriaUFCD("UC05298", "Planear a produção de culturas forrageiras", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05299", "Regular e operar equipamento de corte de forragem", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05300", "Planear e efetuar a colheita, acondicionamento, conservação e transporte de produtos de culturas forrageiras e pratenses", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05301", "Implementar e monitorizar a cultura de prados, pastagens e forragens", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05302", "Realizar e monitorizar a cultura de prados, pastagens e forragens em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05303", "Realizar e monitorizar a cultura de prados, pastagens e forragens em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Irrigation and drainage units are 50 hours throughout this block. This covers the ones
        ' for olives, cereals, legumes, maize and sorghum, oilseeds, vegetables, aromatic plants
        ' and orchards, and holds even where the crop units beside them are 25 hours.
        CriaUFCD("UC05304", "Realizar e monitorizar as atividades de rega e drenagem da cultura de cereais de Outono/Inverno", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Each arable crop comes as a base, an integrated and an organic unit of 25 hours each.
        ' Cereals are here, followed by legumes, maize and sorghum, rice and oilseeds.
        CriaUFCD("UC05305", "Realizar e monitorizar a cultura de cereais de outono/Inverno (aveia, centeio, cevada, trigo e triticale)", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' A crop triplet at 25 hours each makes 75 hours and 6.75 credits. Cereals, legumes, maize
        ' and sorghum, and oilseeds each add a 50-hour irrigation unit, which brings the group to
        ' 125 hours and 11.25 credits.
        CriaUFCD("UC05306", "Realizar e monitorizar a cultura de cereais de outono/inverno em modo de produção integrado (aveia, centeio, cevada, trigo e triticale)", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05307", "Realizar e monitorizar a cultura de cereais de outono/inverno em modo de produção biológico (aveia, centeio, cevada, trigo e triticale)", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05308", "Realizar atividades de rega e drenagem da cultura de leguminosas para grão", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05309", "Realizar e monitorizar a cultura de leguminosas para grão (ervilha, fava, feijão, grão-de-bico, lentilha, soja, cizirão, tremoço)", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05310", "Realizar e monitorizar a cultura de leguminosas para grão (ervilha, fava, feijão, grão-de-bico, lentilha, soja, cizirão, tremoço) em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05311", "Realizar e monitorizar a cultura de leguminosas para grão (ervilha, fava, feijão, grão-de-bico, lentilha, soja, cizirão, tremoço) em modo de produção biológica", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05312", "Realizar e monitorizar as atividades de rega e drenagem da cultura de milho e sorgo para grão", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05313", "Realizar e monitorizar a cultura de milho e sorgo para grão", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05314", "Realizar e monitorizar a cultura de milho e sorgo para grão em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05315", "Realizar e monitorizar a cultura de milho e sorgo para grão em modo de produção biológico", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05316", "Realizar e monitorizar a cultura de arroz", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05317", "Realizar e monitorizar a cultura de arroz em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05318", "Realizar e monitorizar a cultura de arroz em modo de produção biológico", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05319", "Realizar e monitorizar as atividades de rega e drenagem da cultura de oleaginosas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05320", "Realizar e monitorizar a cultura de oleaginosas", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05321", "Realizar e monitorizar a cultura de oleaginosas em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05322", "Realizar e monitorizar a cultura de oleaginosas em modo de produção biológico", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Vegetable irrigation, at 50 hours, comes before the family units, as the irrigation
        ' units do for cereals, legumes, maize and sorghum, and oilseeds.
        CriaUFCD("UC05323", "Realizar e monitorizar as atividades de rega e drenagem em hortícolas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Each vegetable family has a base unit and an integrated-production unit with the same
        ' hours. Apiáceas, Aliáceas and Asparagáceas, Brassicáceas, Cucurbitáceas, Fabáceas and
        ' Quenopodiáceas are 50; Asteráceas, Rosáceas and Solanáceas are 25. Organic production
        ' for all vegetables is the single unit UC05342, at 50.
        CriaUFCD("UC05324", "Realizar e monitorizar a cultura de hortícola da família das Apiáceas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05325", "Realizar e monitorizar a cultura de hortícola da família das Apiáceas em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05326", "Realizar e monitorizar a cultura de hortícolas da família das Aliáceas e Asparagáceas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05327", "Realizar e monitorizar a cultura de hortícolas da família das Aliáceas e Asparagáceas em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05328", "Realizar e monitorizar a cultura de hortícolas da família das Asteráceas", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05329", "Realizar e monitorizar a cultura de hortícola da família das Asteráceas em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05330", "Realizar e monitorizar a cultura de hortícolas da família das Brassicáceas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05331", "Realizar a cultura de hortícola família das Brassicáceas em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05332", "Realizar e monitorizar a cultura de hortícolas da família das Cucurbitáceas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05333", "Realizar a cultura de hortícolas da família das cucurbitáceas em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05334", "Realizar e monitorizar a cultura de hortícolas da família das Fabáceas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05335", "Realizar cultura de hortícolas da família das Fabáceas em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05336", "Realizar e monitorizar a cultura de hortícolas da família das Quenopodiáceas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05337", "Realizar cultura de hortícola da família das quenopodiáceas em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05338", "Realizar e monitorizar a cultura de hortícolas da família das Rosáceas (morango)", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05339", "Realizar cultura de hortícolas da família das Rosáceas (morango) em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05340", "Realizar e monitorizar a cultura de hortícolas da família das Solanáceas", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05341", "Realizar cultura de hortícolas da família das solanáceas em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' The eighteen family units before this one total 12 × 50 + 6 × 25 = 750 hours and 67.5
        ' credits. This organic unit adds 50 hours and 4.5 credits.
        CriaUFCD("UC05342", "Realizar e monitorizar a cultura de hortícolas em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05343", "Realizar e monitorizar a cultura de hortícolas não comestíveis (flores de corte)", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Cut flowers and potted flowers are 50 hours each.
        CriaUFCD("UC05344", "Realizar e monitorizar culturas de hortícolas não comestíveis (flores de vaso)", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05345", "Realizar atividades de rega e drenagem de plantas aromáticas, medicinais e condimentares", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Aromatic, medicinal and condiment plants have an irrigation unit, a base unit and an
        ' organic unit, all 50 hours: 150 hours and 13.5 credits together.
        CriaUFCD("UC05346", "Realizar e monitorizar a cultura de plantas aromáticas, medicinais e condimentares", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05347", "Realizar cultura de plantas aromáticas, medicinais e condimentares em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05348", "Realizar e monitorizar a cultura de tabaco", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Tobacco and textile flax are 25 hours each.
        CriaUFCD("UC05349", "Realizar e monitorizar as culturas de linho têxtil", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Pome fruit, stone fruit and citrus are 50 hours, in base and integrated pairs. The fig,
        ' hazel, chestnut, almond, walnut and kiwi pairs below are 25 each.
        CriaUFCD("UC05350", "Realizar e monitorizar a cultura de Pomóideas (macieiras e pereiras)", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05351", "Realizar e monitorizar a cultura de Pomóideas (macieiras e pereiras) em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05352", "Realizar e monitorizar a cultura de Prunóideas (ameixeiras, cerejeiras, damasqueiros, ginjeiras e pessegueiros)", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05353", "Realizar e monitorizar a cultura de Prunóideas (ameixeiras, cerejeiras, damasqueiros, ginjeiras e pessegueiros) em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05354", "Realizar e monitorizar a cultura de citrinos (laranjeiras, tangerinas, mandarinas, clementinas e limoeiros)", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05355", "Realizar e monitorizar a cultura de citrinos (laranjeiras, tangerinas, mandarinas, clementinas e limoeiros) em modo de produção integrado", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05356", "Realizar e monitorizar a cultura da figueira", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05357", "Realizar e monitorizar a cultura da figueira em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05358", "Realizar e monitorizar a cultura da aveleira", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05359", "Realizar e monitorizar a cultura da aveleira em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05360", "Realizar e monitorizar a cultura do castanheiro", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05361", "Realizar e monitorizar a cultura do castanheiro em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05362", "Realizar e monitorizar a cultura da amendoeira", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05363", "Realizar e monitorizar a cultura da amendoeira em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05364", "Realizar e monitorizar a cultura da nogueira", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05365", "Realizar e monitorizar a cultura da nogueira em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' From UC05350 to UC05367 the fruit units come to 6 × 50 + 12 × 25 = 300 + 300 = 600 hours
        ' and 54 credits.
        CriaUFCD("UC05366", "Realizar e monitorizar a cultura de Actinídea (Kiwi)", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05367", "Realizar e monitorizar a cultura de Actinídea (Kiwi) em modo de produção integrado", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Organic orchards and orchard irrigation, 50 hours each, follow the per-species pairs.
        ' Organic orchards are one unit for all fruit, as UC05342 is one unit for all vegetables.
        CriaUFCD("UC05368", "Realizar e monitorizar a cultura de pomares em modo de produção biológico", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05369", "Realizar e monitorizar as atividades de rega e drenagem em pomares", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Wild mushroom production is 25 hours, while harvesting wild mushrooms in UC05372 is 50.
        CriaUFCD("UC05370", "Realizar e monitorizar a cultura de frutos vermelhos", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05371", "Realizar a produção de cogumelos comestíveis silvestres", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05372", "Colher cogumelos silvestres", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05373", "Aplicar técnicas de agricultura sintrópica", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05374", "Implementar métodos de conservação e acondicionamento dos produtos agroalimentares", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' General food safety here is 25 hours, against 50 for the pastry food-safety unit
        ' UC03183.
        CriaUFCD("UC05375", "Organizar e orientar as atividades turísticas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05376", "Implementar as normas de segurança alimentar", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05377", "Realizar a produção de caracóis", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' Emergency response in farm work is 25 hours. It is the last code before the jump to
        ' UC05380.
        CriaUFCD("UC05378", "Atuar em situações de emergência nas atividades agrícolas", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)

        ' From here the codes come from a later range, UC05380 and then UC05436 to UC05447.
        ' Ascending order holds across the blank line.
        CriaUFCD("UC05380", "Desenvolver literacia em inteligência artificial", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' UC05436 to UC05438 cover ground close to UC05282 to UC05284 above, but they are separate
        ' codes and both sets are registered. Soil mobilisation differs in hours: 25 for UC05282
        ' and 50 for UC05436.
        CriaUFCD("UC05436", "Mobilizar o terreno para a instalação de culturas", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05437", "Aplicar os processos e métodos de correção e fertilização do solo", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05438", "Executar os processos e métodos de sementeira e plantação", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        ' Protected crops and vegetative propagation is 25 hours, and orchard crop handling in
        ' UC05440 is 50.
        CriaUFCD("UC05439", "Instalar culturas protegidas e aplicar técnicas de propagação vegetativa", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05440", "Executar as técnicas de condução de culturas em pomares", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' General animal feeding is 50 hours, the same as each species feeding unit above:
        ' UC05217, UC05229, UC05238, UC05248 and UC05260.
        CriaUFCD("UC05441", "Preparar, administrar e monitorizar a alimentação animal", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' General hygiene and medical prophylaxis is 50 hours, like each species unit UC05219,
        ' UC05231, UC05240, UC05250 and UC05262.
        CriaUFCD("UC05442", "Implementar medidas higiossanitárias e de profilaxia médica", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' The operational plan units are 50 hours for bovines and equines and for pigs, and 25 for
        ' rabbits and poultry.
        CriaUFCD("UC05443", "Executar o plano operacional em unidades de produção de bovinos e equinos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        CriaUFCD("UC05444", "Executar o plano operacional em unidades de produção cunícula", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05445", "Executar o plano operacional em unidades de produção avícola", 25, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 2.25)
        CriaUFCD("UC05446", "Executar o plano operacional em unidades de produção de suínos", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
        ' This is the last call of the block and of the step; when it returns, ChildRun returns as
        ' well. If any earlier call throws, this unit and every call between the failing one and
        ' here are not made.
        CriaUFCD("UC05447", "Interagir em inglês no sector agropecuário", 50, PK_UFCD_MAE, PK_CURSO, nome_curso, nome_ufcd_mae, TIPO_COMPETENCIA_TRANSVERSAL, True, 4.5)
    End Sub

End Class
End Namespace
