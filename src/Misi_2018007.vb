Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Step 2018.007: adds 77 units to course 811184 at level 4, with the same argument order as the
''' other CriaUFCD steps.
''' </summary>
Class Misi_2018007
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Bd ignores any school or call context and returns the fixed BdItem.Master on every read, so
    ''' this step always names the Master database through IUpdateBD.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Master
        End Get
    End Property

    ''' <summary>
    ''' Overrides means the base class declares Version and each step supplies its own value;
    ''' "2018.007" is the class name's digits 2018007 with a dot after the first four.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2018.007"
    End Function

    ''' <summary>
    ''' This is the same CreatedOn as Misi_2018008, so this timestamp alone cannot order the two
    ''' steps; only Version differs.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A new Date is built on each read from constants, at hour 15 with zero minutes and
            ' seconds; with no DateTimeKind passed, its Kind is Unspecified.
            Return New Date(2018, 8, 29, 15, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run takes pkEscola through IUpdateBD and hands it unchanged to the base class's MotherRun,
    ''' with no other work; the unit list itself sits in the overriding ChildRun below.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Mybase.MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' 16 of the 77 calls pass 50 hours and 61 pass 25, so the course gains 16×50 + 61×25 = 2325
    ''' hours in all.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Every call repeats the course code "811184", the prefix "811", both names and level 4;
        ' changing the course means editing all 77 lines alike.
        CriaUFCD("7731", "Higiene e segurança alimentar na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' ChildRun never uses pkEscola: every argument of its 77 calls is a literal. The fifth
        ' argument "811" is the first three characters of the fourth, "811184", so a change to one
        ' means a matching change to the other. This first block of 29 calls has 13 at 50 hours
        ' and 16 at 25, giving 650 + 400 = 1050 hours.
        CriaUFCD("8211", "Higiene e segurança no trabalho na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8259", "Princípios de nutrição e dietética", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("7297", "Turismo Inclusivo - oportunidades e desafios", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("7298", "Turismo inclusivo na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8260", "Comunicação, vendas e reclamações na restauração", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8332", "Confeções de sala", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8333", "Arte cisória", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' Unit names mix the en dash "–" (here and in 8317, 8288) with the plain hyphen "-" (7297,
        ' 8329, 8336), so any lookup by name text must use the exact character in each string.
        CriaUFCD("8271", "Serviço de restaurante/bar – serviços especiais", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("3353", "Serviço de pequenos-almoços", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' This English unit, 4214, heads the "aplicada ao restaurante/bar" series whose other nine
        ' languages follow at 4215 and 8344 to 8732 further down.
        CriaUFCD("4214", "Língua inglesa aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' 8317 is the English unit of the "– o profissional na restauração" series; the next
        ' codes, 8318 to 8326, continue it for French through Chinese further down, so this
        ' series' codes run unbroken from English to Chinese.
        CriaUFCD("8317", "Língua inglesa – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8329", "Restauração - informação turística", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8283", "Organização da cozinha", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8286", "Controlo de custos na restauração", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8287", "Capitações, fichas técnicas, cartas e ementas", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("7844", "Gestão de equipas", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8334", "Teoria de serviço de bebidas", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8335", "Serviço de bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' One of 13 fifty-hour units in this block; the other 50-hour units here are 8260, 8332,
        ' 8333, 8271, 8286 and 8338 to 8343, and 8297.
        CriaUFCD("8288", "Serviço de restaurante/bar – mise-­en-­place e técnicas de serviço", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8336", "Serviço de vinhos - preparação e execução", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8337", "Vinhos de Portugal e do mundo", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8338", "Execução do serviço de restaurante/bar", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8339", "Serviço casual de restaurante", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8340", "Serviço clássico de restaurante", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8341", "Serviço fine dinning", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8342", "Serviço de bebidas simples", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8343", "Serviço de bebidas compostas", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8297", "Preparações e confeções básicas de cozinha", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' Three language series meet here: "aplicada ao restaurante/bar", "– o profissional na
        ' restauração" and "– turismo e hotelaria na região", one 25-hour unit per language. Each
        ' series' Russian unit (8732, 8731, 8730) falls outside the code run of its neighbours, so
        ' these codes cannot be produced from a range.
        CriaUFCD("4215", "Língua francesa aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' Like Russian, French 4215 also stands outside the 8344 to 8351 run: it follows English
        ' 4214, so this series has three separate code runs (4214–4215, 8344–8351, 8732).
        CriaUFCD("8344", "Língua italiana aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8345", "Língua alemã aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8346", "Língua espanhola aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8347", "Língua holandesa aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8348", "Língua finlandesa aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8349", "Língua norueguesa aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8350", "Língua sueca aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8351", "Língua chinesa aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8732", "Língua russa aplicada ao restaurante/bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' The second series goes through the same language order as the first (French, Italian,
        ' German, Spanish, Dutch, Finnish, Norwegian, Swedish, Chinese, Russian), so lines in
        ' matching positions across the series hold the same language.
        CriaUFCD("8318", "Língua francesa – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8319", "Língua italiana – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8320", "Língua alemã – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8321", "Língua espanhola – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8322", "Língua holandesa – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8323", "Língua finlandesa – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8324", "Língua norueguesa – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8325", "Língua sueca – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8326", "Língua chinesa – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8731", "Língua russa – o profissional na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' Only this third series has its English unit inside the block, so it holds 11 calls
        ' against 10 for each of the other two; its codes 8307 to 8316 are one unbroken run before
        ' Russian 8730.
        CriaUFCD("8307", "Língua inglesa – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8308", "Língua francesa – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8309", "Língua italiana – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8310", "Língua alemã – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8311", "Língua espanhola – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8312", "Língua holandesa – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8313", "Língua finlandesa – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8314", "Língua norueguesa – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8315", "Língua sueca – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8316", "Língua chinesa – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' The 31 language units from 4215 to here all carry 25 hours, 31 × 25 = 775 hours.
        CriaUFCD("8730", "Língua russa – turismo e hotelaria na região", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' 8330 is the only 50-hour unit in the block of 41 calls that begins at 4215; the other 40
        ' carry 25, giving 50 + 1000 = 1050 hours, the same total as the first block.
        CriaUFCD("8330", "Aplicações informáticas na restauração", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("4421", "Marketing na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8331", "Gastronomia e cultura", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8352", "Novas tendências na restauração", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8353", "Novas tendências de bar", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8282", "Flair Bartender – animação, exibição e espetáculo", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("1122", "Noções e normas da qualidade", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("3297", "Sistema HACCP (Hazard Analysis and Critical Control Points)", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' 9941 and 9942 are the highest codes in the method and form a pair with the same
        ' "Presunto e paleta -" prefix; no code repeats across the 77 calls.
        CriaUFCD("9941", "Presunto e paleta - raças e qualificações portuguesas, espanholas e do mundo", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("9942", "Presunto e paleta - corte, prova, empratamento e conservação", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' Units 7852 to 8600 are also added under courses 761361 and 815342 in 2018.005 and
        ' 2018.008; here they carry this course's code, names and level 4.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' The business-plan units alternate 25 and 50 hours (7852, 7854 at 25; 7853, 7855 at 50).
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        ' 8598 to 8600 are consecutive and all 25 hours, so this last block of 7 calls gives 2 ×
        ' 50 + 5 × 25 = 225 hours, and 1050 + 1050 + 225 matches the 2325 in the summary.
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "811184", "811", "Hotelaria e Restauração", "Técnico/a de Restaurante/Bar", 4)

    End Sub
End Class
End Namespace
