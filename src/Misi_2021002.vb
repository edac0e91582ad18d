' Corrects the Escolas_MISI school table as one versioned update step. It inserts six new school
' rows, renames existing rows by Cod_Escola, moves three rows to a different Agrup_Id, and flags a
' fixed list of codes with encerrado = 1. Each statement is a complete SQL literal passed to X
' together with MISIBD and EmptyParam, one call per statement, executed in source order. Run hands
' pkEscola to the inherited MotherRun, while the ChildRun override holds the statements. Bd,
' Version and CreatedOn describe the step to anything that consumes IUpdateBD.
Imports InovarMais.Core.SQL

Namespace LorroTix

''' <summary>
''' Overrides Version and ChildRun from MisiHelper and implements Bd, CreatedOn and Run of
''' IUpdateBD, so the same object serves both the helper base and the interface.
''' </summary>
Friend Class Misi_2021002
    Inherits MisiHelper
    Implements IUpdateBD
    ''' <summary>
    ''' Fixed target marker: every read returns BdItem.REPORTS, whatever pkEscola a later Run
    ''' receives, so this step is tied to that single BdItem value.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.REPORTS
        End Get
    End Property

    ''' <summary>
    ''' The label's digits match the class name suffix (Misi_2021002 gives "2021.002"), so keep the
    ''' two aligned when this class is copied for a new step.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2021.002"
    End Function

    ''' <summary>
    ''' A new Date is built from constant parts on each read, so every call yields the same value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 2, 16, 15, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' IUpdateBD entry point with no logic of its own; it forwards pkEscola unchanged to the
    ''' inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' No statement here takes parameters, so every value is written straight into the SQL text and
    ''' EmptyParam goes in each parameter slot.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Criação de todas as escolas/agrupamentos que não existiam
        X(MISIBD, "insert into Escolas_MISI (Cod_Escola, Agrup_Id, Nome) values (209235, 145282, 'Jardim da Infância de Burgau, Vila do Bispo')", EmptyParam)
        ' Each insert supplies Cod_Escola and Agrup_Id as bare numbers and Nome as a quoted
        ' string. There is no IF NOT EXISTS guard, unlike Misi_2022001 and Misi_2022002, so what
        ' happens on a repeat run depends on Escolas_MISI's keys.
        X(MISIBD, "insert into Escolas_MISI (Cod_Escola, Agrup_Id, Nome) values (266541, 145440, 'Jardim de Infância de Poço Novo, Loulé')", EmptyParam)
        X(MISIBD, "insert into Escolas_MISI (Cod_Escola, Agrup_Id, Nome) values (631048, 151427, 'Jardim de Infância de Outeiro, Serzedo, Vila Nova de Gaia')", EmptyParam)
        X(MISIBD, "insert into Escolas_MISI (Cod_Escola, Agrup_Id, Nome) values (254812, 160003, 'Escola Básica da Avenida, Albergaria-a-Velha')", EmptyParam)
        X(MISIBD, "insert into Escolas_MISI (Cod_Escola, Agrup_Id, Nome) values (223748, 160866, 'Escola Básica de Forno Telheiro, Celorico da Beira')", EmptyParam)
        X(MISIBD, "insert into Escolas_MISI (Cod_Escola, Agrup_Id, Nome) values (281487, 161755, 'Escola Básica de Vale de Madeiros, Nelas')", EmptyParam)

        ' Atualização de dados erradas que já existiam
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária D. João de Portel, Portel' where Cod_Escola = 340765", EmptyParam)
        ' Renames match on Cod_Escola alone. A code missing from the table makes the update touch
        ' zero rows without an error, and a code stored more than once would rename every matching
        ' row.
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Brejão, Odemira' where Cod_Escola = 208978", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Nossa Senhora da Luz, Arronches' where Cod_Escola = 330437", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Padre Joaquim Maria Fernandes, Sousel' where Cod_Escola = 330553", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária de Gavião' where Cod_Escola = 330360", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Frei André da Veiga, Santiago do Cacém' where Cod_Escola = 341563", EmptyParam)
        ' The tab before 270283 is ordinary SQL whitespace, so the test is still Cod_Escola =
        ' 270283. The same holds for the tabs before or after other codes below and for the
        ' missing space in forms like =341009.
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Manuel Augusto Papança, Reguengos de Monsaraz' where Cod_Escola =	270283", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica António Gião, Reguengos de Monsaraz' where Cod_Escola = 346408", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Penilhos, Mértola' where Cod_Escola = 263758", EmptyParam)
        ' The trailing tab after 345817 sits outside any quotes, so it ends the number rather than
        ' joining it, and the row for 345817 still matches.
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Dr. João Lúcio, Fuseta, Olhão' where Cod_Escola = 345817	", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Secundária de Rio Tinto, Gondomar' where Cod_Escola = 	403416", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária de Arrifana, Santa Maria da Feira' where Cod_Escola = 	343614", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Ervedosa, Vinhais' where Cod_Escola = 220267", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Penhas Juntas, Vinhais' where Cod_Escola = 263746	", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Dr. Manuel Pinto de Vasconcelos, Freamunde, Paços de Ferreira' where Cod_Escola = 	341277", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária de Cristelo, Paredes' where Cod_Escola = 	344096", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária de Sobreira, Paredes' where Cod_Escola = 	344102", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Santos Azevedo, Árvore, Vila do Conde' where Cod_Escola = 230250", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Maria Lamas, Porto' where Cod_Escola = 	342105", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Arqueólogo Mário Cardoso, Ponte, Guimarães' where Cod_Escola = 342981	", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Polvoreira, Guimarães' where Cod_Escola = 249993", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Conde de Arnoso, Vila Nova de Famalicão' where Cod_Escola = 	330000", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Guerra Junqueiro, Freixo de Espada à Cinta' where Cod_Escola = 345404", EmptyParam)
        ' The ’ in this name is a typographic apostrophe, not an ASCII quote, so it does not end
        ' the SQL string. Typing a plain ' here would have to be doubled to keep the statement
        ' valid.
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Vale d’Este, Viatodos, Barcelos' where Cod_Escola = 343687", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Domingos Capela, Silvalde, Espinho' where Cod_Escola =341009", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Guetim, Espinho' where Cod_Escola =	601159", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária de Paredes' where Cod_Escola = 	342518", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Fornos, Santa Maria da Feira' where Cod_Escola = 	221569", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária de São João da Madeira' where Cod_Escola =310244", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Luiz Bernardo de Almeida, Vale de Cambra' where Cod_Escola = 	266711", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância das Lameiras, Vila Nova de Famalicão' where Cod_Escola = 252920", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Dr. Artur Pimentel, Vila Flor' where Cod_Escola = 	242378", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Santa Eulália, Gondomar' where Cod_Escola = 	248782", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária de Pedrouços, Maia' where Cod_Escola = 	344266", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Leonardo Coimbra - Filho, Porto' where Cod_Escola = 	341265", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Barros, Póvoa de Varzim' where Cod_Escola = 	207159", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Campo Aberto, Beiriz, Póvoa de Varzim' where Cod_Escola =344011", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Joaquim Nicolau de Almeida, Vila Nova de Gaia' where Cod_Escola =253911", EmptyParam)
        ' Each Cod_Escola is a separate row, so entries with similar names, like this one and the
        ' next, are renamed independently and must each keep their own code.
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Capela, Penafiel' where Cod_Escola =239800", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Capela, Penafiel' where Cod_Escola =621183", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Milhundos, Penafiel' where Cod_Escola =238960", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Santa Marta, Penafiel' where Cod_Escola =292047", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Croca, Penafiel' where Cod_Escola =643804", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Bustelo, Penafiel' where Cod_Escola =216999", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Guilhufe, Penafiel' where Cod_Escola =238855", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Urrô, Penafiel' where Cod_Escola =292280", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Novelas, Penafiel' where Cod_Escola =292291", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Novelas, Penafiel' where Cod_Escola =292308", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Santiago de Subarrifana, Penafiel' where Cod_Escola =292333", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Marecos, Penafiel' where Cod_Escola =642873", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Luzim, Penafiel' where Cod_Escola = 229908", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Vila Cova, Penafiel' where Cod_Escola = 274628", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Oldrões, Penafiel' where Cod_Escola = 210481", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Mancelos, Amarante' where Cod_Escola = 244788", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Igreja, Roço, Amarante' where Cod_Escola = 245860", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária de Miragaia, Porto' where Cod_Escola = 344047", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica do Convento, Mirandela' where Cod_Escola = 251239", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica do Fomento, Mirandela' where Cod_Escola = 253364", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Dr. Augusto César Pires de Lima, Porto' where Cod_Escola = 341095", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Mariz, Vila Nova de Gaia' where Cod_Escola = 231514", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Santa Eufémia, Leiria' where Cod_Escola = 214991", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Boa Vista, Leiria' where Cod_Escola = 257163", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica n.º 1 de Cale da Vila, Gafanha da Nazaré, Ílhavo' where Cod_Escola = 255520", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Marinha Velha, Gafanha da Nazaré, Ílhavo' where Cod_Escola = 259081", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica n.º 2 de Cale da Vila, Gafanha da Nazaré, Ílhavo' where Cod_Escola = 295437", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Senhorinha, Sever do Vouga' where Cod_Escola = 256390", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Vala, Sever do Vouga' where Cod_Escola = 258568", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Grou, Pombal' where Cod_Escola = 226221", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância de Castro Daire' where Cod_Escola = 214735", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica de Castro Daire' where Cod_Escola = 343717", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Maria Cecília Correia, Viseu' where Cod_Escola = 259305", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária António Bento Franco, Ericeira, Mafra' where Cod_Escola = 340236", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Rainha D. Leonor de Lencastre, São Marcos, Sintra' where Cod_Escola = 342919", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Dr. Solano de Abreu, Abrantes' where Cod_Escola = 402801", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária D. Miguel de Almeida, Abrantes' where Cod_Escola = 340893", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Jardim de Infância do Casal de Bolinhos, Brejos de Azeitão, Setúbal' where Cod_Escola = 213640", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Luís António Verney, Lisboa' where Cod_Escola = 342014", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica e Secundária Dr. Rui Grácio, Montelavar, Sintra' where Cod_Escola = 341307", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Maria Adelaide Silva, Almada' where Cod_Escola = 251290", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Júlio Dinis, Santa Iria de Azoia, Loures' where Cod_Escola = 251770", EmptyParam)
        X(MISIBD, "update Escolas_MISI set nome = 'Escola Básica Fernando Pessoa, Santa Iria de Azoia, Loures' where Cod_Escola = 253479", EmptyParam)
        ' These three statements change only Agrup_Id and leave Nome alone. Two codes move to
        ' 145452 and one moves to 170677; a code not present in the table is skipped silently.
        X(MISIBD, "update Escolas_MISI set Agrup_Id = 145452 where Cod_Escola = 227950", EmptyParam)
        X(MISIBD, "update Escolas_MISI set Agrup_Id = 145452 where Cod_Escola = 322088", EmptyParam)
        X(MISIBD, "update Escolas_MISI set Agrup_Id = 170677 where Cod_Escola = 344680", EmptyParam)

        ' Closed codes are collected in an Integer list so that one statement flags them all. The
        ' rows are marked with encerrado = 1 rather than deleted, so they stay in Escolas_MISI.
        ' String.Join(", ", …) turns {639916, 275542, …} into "639916, 275542, …" inside the IN
        ' clause, and because the items are Integers only digits and separators reach the SQL.
        ' Keep the list non-empty: joining nothing yields "in ()", which is not valid SQL.
        Dim encerrados = {639916, 275542 _
                , 637439, 223918, 801270, 214802, 275141, 272140, 216720, 627586, 297070, 603545, 801187, 210857, 233961, 622278 _
                , 234990, 234321, 644754, 602589, 205138, 262298, 238387, 245999, 242846, 240989, 606730, 271524, 621390, 250065 _
                , 240746, 240886, 626090, 201868, 293234, 644213, 269669, 614518, 636216, 636459, 270854, 603570, 629029, 251823 _
                , 246797, 249518, 252906, 292540, 643798, 283733, 623532, 615160, 639229, 200580, 279481, 637828, 643634, 605943 _
                , 609500, 634750, 253686, 254060, 254617, 640724, 212210, 267788, 600647, 255026, 262419, 612339, 286825, 631474 _
                , 217414, 603764, 607599, 255427, 632326, 256754, 219563, 245793, 296132, 611773, 209569, 224390, 621511, 213986 _
                , 223608, 623313, 627367, 804034, 225009, 601925, 621894, 801258, 227006, 617362, 633460, 200323, 262079, 271512 _
                , 272309, 273387, 625139, 634037, 634219, 636927, 272930, 278841, 629054, 262237, 615456, 617672, 231800, 259019 _
                , 270581, 612560, 204213, 213500, 288081, 212325, 265603, 625619, 630627, 601627, 637658, 205072, 205825, 217840 _
                , 248587, 606005, 271688, 632867, 223827, 645552, 224730, 290361, 204717, 287039, 627653, 233456, 292758, 251847 _
                , 618263, 234394}.ToList

        ' Escolas que estavam no MISI, mas que não constavam no ficheiro enviado + o que consta no segundo excel que enviaram
        X(MISIBD, "update Escolas_MISI set encerrado = 1 where Cod_Escola in (" & String.Join(", ", encerrados) & ")", EmptyParam)

    End Sub

End Class
End Namespace
