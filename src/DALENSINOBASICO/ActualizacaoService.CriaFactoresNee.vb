Imports i9.ServiceInterface
Imports System.Data.SqlClient
Imports ServiceStack.OrmLite

Imports Newtonsoft

Imports LorroTix.SubSonicHelper
Imports LorroTix.SubSonicHelper.ConnString
Imports System.Collections.Generic
Imports i9.ServiceInterface.ModServices
Imports LorroTix.basico
Imports LorroTix.alunos
Imports LorroTix.avaliacao

Imports InovarMais.Core.ConfiguracaoSite


Namespace LorroTix.DALENSINOBASICO

    Partial Public Class ActualizacaoService

        ''' <summary>
        ''' Adds the functioning-classification entries to E_FactoresNEE: 137 rows, 33 of type FC,
        ''' 74 of type AP and 30 of type FA. Nothing here checks for rows already in the table, so
        ''' each call inserts the full set again unless the table itself rejects duplicates.
        ''' </summary>
        Private Sub CriaFactoresNee()
            ' The list is filled completely before any statement runs, so a malformed entry is
            ' only reached when the loop below gets to it. By then, every statement ahead of it in
            ' the list has already been sent.
            Dim lstsql As List(Of String)


            ' Each entry is one complete INSERT with all values written as SQL literals, with no
            ' parameters. A description containing an apostrophe must have it doubled ('') or the
            ' statement will not parse.
            lstsql = New List(Of String)
            ' FC rows always use a Codigo starting with "b", and Capitulo is the digit right after
            ' that letter. For example, 'b114' belongs to Capitulo '1' and 'b320' to Capitulo '3'.
            ' Keep that pairing when adding rows.
            lstsql.Add("INSERT INTO E_FactoresNEE(TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b110' , 'Funções da consciência')")

            ' This is the second statement (index 1). Each entry joins two string pieces with &
            ' into one statement: the column list and the VALUES clause. The six values must stay
            ' in the same order as the six columns named.
            lstsql.Add("INSERT INTO E_FactoresNEE(TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b114' , 'Funções da orientação no espaço e no tempo')")

            ' This is the third statement. Capitulo and Codigo are written as quoted literals
            ' rather than bare numbers, so '1' reaches the database as text, just as 'b117' does.
            lstsql.Add("INSERT INTO E_FactoresNEE(TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b117' , 'Funções intelectuais')")

            ' Every Codigo in this list is one letter followed by three digits. Sorting them as
            ' text therefore keeps numeric order within a letter: 'b122' sorts after 'b117' and
            ' before 'b126'.
            lstsql.Add("INSERT INTO E_FactoresNEE(TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b122' , 'Funções psicossociais globais')")

            ' This is the fifth statement. SubCapitulo is the unquoted keyword Null in every row
            ' of the list, so that column has to accept nulls for any of these inserts to succeed.
            lstsql.Add("INSERT INTO E_FactoresNEE(TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b126' , 'Funções do temperamento e da personalidade')")

            ' The space before the column list, present from here on, makes no difference to SQL.
            ' Both spellings insert into the same columns.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b130' , 'Funções da energia e dos impulsos')")

            ' This is the seventh statement. DescricaoCapitulo is written out on each row instead
            ' of being looked up, so the seventeen rows of this chapter all carry 'Funções
            ' Mentais' as their own copy.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b134' , 'Funções do sono')")

            ' Codes in a chapter are not evenly spaced. b134 is followed by b140, a step of 6, so
            ' nothing in the list relies on a fixed gap between codes.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b140' , 'Funções da atenção')")

            ' This is the ninth of 137 statements. A row's position in the list only sets when it
            ' is inserted; no column stores that position.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b144' , 'Funções da memória')")

            ' b147 follows b144 with a step of only 3, another place where the gap between
            ' neighbouring codes changes.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b147' , 'Funções psicomotoras')")

            ' This is the eleventh statement. These rows pair TipoFactor 'FC' with Capitulo '1'.
            ' Changing either value alone moves the row into a different chapter group.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b152' , 'Funções emocionais')")

            ' This is statement 12. The accented characters in these descriptions travel inside
            ' the SQL text itself, so what gets stored depends on the target column's type and
            ' collation.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b156' , 'Funções da percepção')")

            ' This is statement 13. Within each chapter the rows are listed in ascending Codigo
            ' order. Inserting a new row in that order keeps the list readable against the table
            ' sorted by Codigo.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b160' , 'Funções do pensamento')")

            ' This is statement 14. Because every code has four characters, the first character
            ' gives the type letter and the second gives Capitulo. For 'b164', those are 'b' and
            ' '1'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b164' , 'Funções cognitivas de nível superior')")

            ' This is statement 15. Checked row by row, no Codigo appears twice in the list, so
            ' Codigo alone tells these rows apart while Capitulo does not. A new row needs a code
            ' not already used here.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b167' , 'Funções mentais da linguagem')")

            ' This is statement 16, b172, the second-to-last row of FC chapter '1'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b172' , 'Funções de cálculo')")

            ' Statement 17 closes FC chapter '1' with 17 rows. Added to the 5 rows of chapter '3'
            ' and the 11 of chapter '7', that gives the 33 FC rows.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '1' , 'Funções Mentais' ,  Null , 'b176' , 'Funções mentais para a sequência de movimentos complexos')")

            ' FC chapter '3' has five rows, b310 to b398. Its codes step by 10 and end with the
            ' 398 entry, not a 399.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '3' , 'Funções da voz e da fala' ,  Null , 'b310' , 'Funções da voz')")

            ' This is statement 19. Capitulo '3' comes from the second character of 'b320'.
            ' DescricaoCapitulo switches here to the text used for every row of this chapter.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '3' , 'Funções da voz e da fala' ,  Null , 'b320' , 'Funções da articulação')")

            ' This is statement 20. The three values after Capitulo keep the same positions as in
            ' chapter '1': description, then Null, then the code.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '3' , 'Funções da voz e da fala' ,  Null , 'b330' , 'Funções da fluência e do ritmo da fala')")

            ' This is statement 21. As text, 'b340' sorts before 'b398', matching the numeric
            ' order, so ordering by Codigo leaves b398 as the chapter's last row.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '3' , 'Funções da voz e da fala' ,  Null , 'b340' , 'Funções de outras formas de vocalização')")

            ' This is statement 22. The comma in this DescricaoFuncao lies between the quotes, so
            ' it is part of the text and does not create a seventh value.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '3' , 'Funções da voz e da fala' ,  Null , 'b398' , 'Funções da voz e da fala, outras especificadas')")

            ' FC chapter '7' has eleven rows, b710 to b780. All eleven repeat the same
            ' DescricaoCapitulo, including its trailing space. If you edit that text here, edit
            ' every row of the chapter so they stay identical.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b710' , 'Funções da mobilidade das articulações')")

            ' This is statement 24. The step here is 5 (b710 to b715), while the next row jumps 15
            ' to b730, so spacing in this chapter is uneven too.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b715' , 'Funções da estabilidade das articulações')")

            ' This is statement 25. b730 takes Capitulo '7' from its second character, like every
            ' row in this block.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b730' , 'Funções da força muscular')")

            ' This is statement 26, b735. It is five above b730, the same step that separates b710
            ' and b715.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b735' , 'Funções do tónus muscular')")

            ' This is statement 27. Its DescricaoCapitulo is copied unchanged from the rows above,
            ' which the chapter grouping depends on.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b740' , 'Funções da resistência muscular')")

            ' This is statement 28. The gap from b740 to b750 is 10, returning to the wider step
            ' after the pairs spaced 5 apart.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b750' , 'Funções de reflexos motores')")

            ' This is statement 29, b755, which falls between b750 and b760 in both numeric and
            ' text order.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b755' , 'Funções de reacções motoras involuntárias')")

            ' This is statement 30. Each row still lists all six columns explicitly, so a column
            ' added to the table later would receive its default in these inserts.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b760' , 'Funções de controlo do movimento voluntário')")

            ' This is statement 31, b765. Two FC chapter '7' rows remain after this one.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b765' , 'Funções dos movimentos involuntários')")

            ' This is statement 32. When sorted by Codigo, b770 comes just before b780 and after
            ' every other code of this chapter.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b770' , 'Funções relacionadas com o padrão de marcha')")

            ' Statement 33 is the last FC row. The next row starts the AP rows, at list index 33.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FC' , '7' , 'Funções neuromusculoesqueléticas e relacionadas com o movimento ' ,  Null , 'b780' , 'Sensações relacionadas com os músculos e as funções do movimento')")

            ' AP rows always use a Codigo starting with "d", with Capitulo again equal to the
            ' first digit. For example, 'd415' falls in Capitulo '4'. Capitulo '1' occurs under
            ' FC, AP and FA alike, so only TipoFactor together with Capitulo identifies a chapter.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd110' , 'Observar')")

            ' This is statement 35. Because 'b' sorts before 'd', and 'd' before 'e', sorting the
            ' whole table by Codigo groups FC, AP and FA in the same order the list inserts them.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd115' , 'Ouvir')")

            ' This is statement 36. The code letter changes to 'd' for AP, but the column list and
            ' value layout stay exactly as they were for FC.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd120' , 'Outras percepções sensoriais intencionais')")

            ' This is statement 37. Both d130 and b130 exist in the list, but the leading letter
            ' keeps their Codigo values distinct.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd130' , 'Imitar')")

            ' This is statement 38. From d130 to d134 the codes step by 1, the tightest spacing in
            ' the list.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd131' , 'Aprender através da interacção com os objectos')")

            ' This is statement 39, d132. It is part of a run of five consecutive codes.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd132' , 'Adquirir informação')")

            ' This is statement 40, d133. Capitulo '1' here comes from the second character of
            ' 'd133'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd133' , 'Adquirir linguaguem')")

            ' This is statement 41, d134, which ends the run of consecutive codes that began at
            ' d130.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd134' , 'Desenvolvimento da linguagem')")

            ' This is statement 42. The next code is d137, so no d136 row is inserted.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd135' , 'Ensaiar ')")

            ' This is statement 43, d137. It is the last AP chapter '1' code in the 130s.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd137' , 'Adquirir conceitos')")

            ' This is statement 44. The AP chapter '1' rows carry the same DescricaoCapitulo on
            ' every line, just as the FC rows do.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd140' , 'Aprender a ler')")

            ' This is statement 45, d145. It is five above d140.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd145' , 'Aprender a escrever')")

            ' This is statement 46. When sorted as text, 'd150' lands after 'd145' because the
            ' third characters compare as '5' against '4'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd150' , 'Aprender a calcular')")

            ' This is statement 47, d155, the last chapter '1' code below d160.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd155' , 'Adquirir competências')")

            ' This is statement 48. d160 and d161 are adjacent codes and both are present.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd160' , 'Concentrar a atenção')")

            ' This is statement 49, d161. It is directly followed by d163, so d162 is absent.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd161' , 'Dirigir atenção')")

            ' This is statement 50, d163. The 50th insertion falls in the middle of the AP chapter
            ' '1' block.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd163' , 'Pensar')")

            ' This is statement 51, d166.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd166' , 'Ler')")

            ' This is statement 52. Its DescricaoFuncao is a single word, like several rows in
            ' this chapter, and needs no escaping.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd170' , 'Escrever')")

            ' This is statement 53, d172. Its digits also appear in b172, but the Codigo values
            ' differ by their first letter.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd172' , 'Calcular')")

            ' This is statement 54, d175, the second-to-last of the 22 AP chapter '1' rows.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd175' , 'Resolver problemas')")

            ' This is statement 55, d177, which closes AP chapter '1'. The following 19 AP rows
            ' belong to chapters '2' and '3'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '1' , 'Aprendizagem e aplicação de conhecimentos' ,  Null , 'd177' , 'Tomar decisões')")

            ' AP chapter '2' has five rows, d210 to d250, all sharing the description 'Tarefas e
            ' exigências gerais'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '2' , 'Tarefas e exigências gerais' ,  Null , 'd210' , 'Levar a cabo  uma única tarefa única')")

            ' This is statement 57. Capitulo '2' comes from the second character of 'd220'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '2' , 'Tarefas e exigências gerais' ,  Null , 'd220' , 'Levar a cabo tarefas múltiplas')")

            ' This is statement 58, d230. This chapter steps by 10 from d210 up to d250.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '2' , 'Tarefas e exigências gerais' ,  Null , 'd230' , 'Levar a cabo a rotina diária')")

            ' This is statement 59, d240.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '2' , 'Tarefas e exigências gerais' ,  Null , 'd240' , 'Lidar com o stresse e outras exigências psicológicas')")

            ' This is statement 60, which ends AP chapter '2'. It takes the running total of AP
            ' rows to 22 + 5 = 27.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '2' , 'Tarefas e exigências gerais' ,  Null , 'd250' , 'Controlar o seu próprio comportamento')")

            ' AP chapter '3' has thirteen rows, d310 to d360. The DescricaoCapitulo literal must
            ' match exactly across all of them.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd310' , 'Comunicar e receber mensagens orais')")

            ' This is statement 61. Every AP chapter '3' row uses 'Comunicação' with Capitulo '3'.
            ' Keep the two values paired when adding rows.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd315' , 'Comunicar e receber mensagens não verbais')")

            ' This is statement 63, d320.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd320' , 'Comunicar e receber mensagens usando linguagem gestual')")

            ' This is statement 64, d325. The 5-step pattern continues up to d330.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd325' , 'Comunicar e receber mensagens escritas')")

            ' This is statement 65, d330. It starts a short run of consecutive codes: d330, d331
            ' and d332.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd330' , 'Falar')")

            ' This is statement 66, d331. Its code sits between d330 and d332 in both numeric and
            ' text order.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd331' , 'Produções Pré')")

            ' This is statement 67, d332. The next code is d335.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd332' , 'Cantar')")

            ' This is statement 68, d335.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd335' , 'Produzir mensagens não verbais')")

            ' This is statement 69, d340. From here the chapter steps by 5 up to d360.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd340' , 'Produzir mensagens usando linguagem gestual')")

            ' This is statement 70, d345.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd345' , 'Escrever mensagens')")

            ' This is statement 71, d350.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd350' , 'Conversação')")

            ' This is statement 72, d355.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd355' , 'Discussão')")

            ' This is statement 73, d360, the thirteenth and last row of AP chapter '3'. That
            ' brings the running AP total to 27 + 13 = 40.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '3' , 'Comunicação' ,  Null , 'd360' , 'Utilização de dispositivos e de técnicas de comunicação')")

            ' AP chapter '4' has nine rows, d410 to d455. Code d425 is not among them.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '4' , 'Mobilidade' ,  Null , 'd410' , 'Mudar a posição básica do corpo')")

            ' This is statement 75. Capitulo '4' comes from the second character of 'd415', and
            ' DescricaoCapitulo is 'Mobilidade' on all nine rows.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '4' , 'Mobilidade' ,  Null , 'd415' , 'Manter a posição do corpo')")

            ' This is statement 76, d420. The next row is d430.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '4' , 'Mobilidade' ,  Null , 'd420' , 'Auto')")

            ' This is statement 77, d430.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '4' , 'Mobilidade' ,  Null , 'd430' , 'Levantar e transportar objectos')")

            ' This is statement 78, d435.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '4' , 'Mobilidade' ,  Null , 'd435' , 'Mover objectos com os membros inferiores')")

            ' This is statement 79, d440.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '4' , 'Mobilidade' ,  Null , 'd440' , 'Movimentos finos da mão')")

            ' This is statement 80, d445.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '4' , 'Mobilidade' ,  Null , 'd445' , 'Utilização da mão e do braço')")

            ' This is statement 81, d450.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '4' , 'Mobilidade' ,  Null , 'd450' , 'Andar')")

            ' This is statement 82, d455, the last AP chapter '4' row. It brings the running AP
            ' total to 40 + 9 = 49.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '4' , 'Mobilidade' ,  Null , 'd455' , 'Deslocar')")

            ' AP chapter '5' has eight rows, d510 to d571. d570 and d571 are both present as
            ' separate codes.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '5' , 'Auto cuidados' ,  Null , 'd510' , 'Lavar')")

            ' This is statement 84. From d510 onward, chapter '5' steps by 10 until it reaches the
            ' adjacent pair d570 and d571.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '5' , 'Auto cuidados' ,  Null , 'd520' , 'Cuidar de partes do corpo')")

            ' This is statement 85, d530.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '5' , 'Auto cuidados' ,  Null , 'd530' , 'Higiene pessoal relacionada com as excreção')")

            ' This is statement 86, d540.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '5' , 'Auto cuidados' ,  Null , 'd540' , 'Vestir')")

            ' This is statement 87, d550.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '5' , 'Auto cuidados' ,  Null , 'd550' , 'Comer')")

            ' This is statement 88, d560.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '5' , 'Auto cuidados' ,  Null , 'd560' , 'Beber')")

            ' This is statement 89, d570. It is one below d571, which follows as its own row.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '5' , 'Auto cuidados' ,  Null , 'd570' , 'Cuidar da própria saúde')")

            ' This is statement 90, d571, which ends AP chapter '5'. The running AP total reaches
            ' 49 + 8 = 57.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '5' , 'Auto cuidados' ,  Null , 'd571' , 'Cuidar da própria segurança')")

            ' AP chapter '6' has four rows, d630 to d660. No code below 630 is inserted for this
            ' chapter.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '6' , 'Vida doméstica' ,  Null , 'd630' , 'Preparar refeições')")

            ' This is statement 92. Capitulo '6' comes from the second character of 'd640'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '6' , 'Vida doméstica' ,  Null , 'd640' , 'Realizar as tarefas domésticas')")

            ' This is statement 93, d650.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '6' , 'Vida doméstica' ,  Null , 'd650' , 'Cuidar dos objectos da casa')")

            ' This is statement 94, d660, which closes AP chapter '6'. The running AP total
            ' reaches 57 + 4 = 61.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '6' , 'Vida doméstica' ,  Null , 'd660' , 'Ajudar os outros')")

            ' AP chapter '7' has seven rows, d710 to d770, stepping by 10.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '7' , 'Interacções e relacionamentos interpessoais' ,  Null , 'd710' , 'Interacções interpessoais básicas')")

            ' This is statement 96. Capitulo '7' appears both here and under FC, so only the
            ' TipoFactor 'AP' tells these rows apart from the FC rows b710 to b780.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '7' , 'Interacções e relacionamentos interpessoais' ,  Null , 'd720' , 'Interacções interpessoais complexas')")

            ' This is statement 97, d730.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '7' , 'Interacções e relacionamentos interpessoais' ,  Null , 'd730' , 'Relacionamento com estranhos')")

            ' This is statement 98, d740.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '7' , 'Interacções e relacionamentos interpessoais' ,  Null , 'd740' , 'Relacionamento formal')")

            ' This is statement 99, d750.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '7' , 'Interacções e relacionamentos interpessoais' ,  Null , 'd750' , 'Relacionamentos sociais informais')")

            ' This is statement 100, d760.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '7' , 'Interacções e relacionamentos interpessoais' ,  Null , 'd760' , 'Relacionamentos familiares')")

            ' This is statement 101, d770, which ends AP chapter '7'. The running AP total reaches
            ' 61 + 7 = 68.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '7' , 'Interacções e relacionamentos interpessoais' ,  Null , 'd770' , 'Relacionamentos íntimos')")

            ' AP chapter '8' has six rows, d810 to d840. This is the last AP block, so the AP
            ' total comes to 22 + 5 + 13 + 9 + 8 + 4 + 7 + 6 = 74.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '8' , 'Áreas principais da vida' ,  Null , 'd810' , 'Educação informal')")

            ' This is statement 103. Capitulo '8' comes from the second character of 'd815'. It is
            ' the highest chapter number anywhere in the list.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '8' , 'Áreas principais da vida' ,  Null , 'd815' , 'Educação pré')")

            ' This is statement 104, d820.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '8' , 'Áreas principais da vida' ,  Null , 'd820' , 'Educação escolar')")

            ' This is statement 105, d825.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '8' , 'Áreas principais da vida' ,  Null , 'd825' , 'Formação profissional')")

            ' This is statement 106, d830. The next row jumps to d840.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '8' , 'Áreas principais da vida' ,  Null , 'd830' , 'Educação de nível superior')")

            ' This is statement 107, the last AP row. The parentheses in its description lie
            ' inside the quotes, so they are plain text. The FA rows start at list index 107.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('AP' , '8' , 'Áreas principais da vida' ,  Null , 'd840' , 'Estágio (preparação para o trabalho)')")

            ' FA rows always use a Codigo starting with "e", with Capitulo equal to the digit
            ' after the letter. FA chapter '1' has seven rows, e110 to e140.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '1' , 'Produtos e tecnologia' ,  Null , 'e110' , 'Para consumo pessoal (medicamentos)')")

            ' This is statement 109. The FA rows switch the code letter to 'e', while the
            ' six-column layout stays the same.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '1' , 'Produtos e tecnologia' ,  Null , 'e115' , 'Para uso pessoal na vida diária')")

            ' This is statement 110. Capitulo '1' comes from the second character of 'e120'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '1' , 'Produtos e tecnologia' ,  Null , 'e120' , 'Para facilitar a mobilidade e o transporte pessoal')")

            ' This is statement 111, e125.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '1' , 'Produtos e tecnologia' ,  Null , 'e125' , 'Para a comunicação')")

            ' This is statement 112, e130.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '1' , 'Produtos e tecnologia' ,  Null , 'e130' , 'Para a educação')")

            ' This is statement 113, e135.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '1' , 'Produtos e tecnologia' ,  Null , 'e135' , 'Para o trabalho')")

            ' This is statement 114, e140, which closes FA chapter '1'. The commas in its
            ' description are inside the quotes, so the row still supplies six values.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '1' , 'Produtos e tecnologia' ,  Null , 'e140' , 'Para a cultura, actividades recreativas e desportivas')")

            ' FA chapter '2' has only three rows: e225, e240 and e250.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '2' , 'Ambiente natural e mudanças ambientais feitas pelo homem' ,  Null , 'e225' , 'Clima')")

            ' This is statement 116. FA chapter '2' starts at e225, so its Codigo values, sorted
            ' as text, begin at 'e225'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '2' , 'Ambiente natural e mudanças ambientais feitas pelo homem' ,  Null , 'e240' , 'Luz')")

            ' This is statement 117, e250, which ends the three-row FA chapter '2'. That makes 7 +
            ' 3 = 10 FA rows so far.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '2' , 'Ambiente natural e mudanças ambientais feitas pelo homem' ,  Null , 'e250' , 'Som')")

            ' FA chapter '3' has seven rows, e310 to e360. Codes jump from e335 straight to e360.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '3' , 'Apoio e relacionamentos' ,  Null , 'e310' , 'Família próxima')")

            ' This is statement 119. Capitulo '3' comes from the second character of 'e315'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '3' , 'Apoio e relacionamentos' ,  Null , 'e315' , 'Família alargada')")

            ' This is statement 120, e320.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '3' , 'Apoio e relacionamentos' ,  Null , 'e320' , 'Amigos')")

            ' This is statement 121. Its description contains four commas, all between the quotes,
            ' so they are text rather than separators between values.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '3' , 'Apoio e relacionamentos' ,  Null , 'e325' , 'Conhecidos, pares, colegas, vizinhos e membros da comunidade')")

            ' This is statement 122, e330.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '3' , 'Apoio e relacionamentos' ,  Null , 'e330' , 'Pessoas em posição de autoridade')")

            ' This is statement 123, e335. It is followed directly by e360.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '3' , 'Apoio e relacionamentos' ,  Null , 'e335' , 'Pessoas em posição subordinada')")

            ' This is statement 124, e360, which ends FA chapter '3'. That takes the FA rows to 10
            ' + 7 = 17.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '3' , 'Apoio e relacionamentos' ,  Null , 'e360' , 'Outros profissionais')")

            ' FA chapter '4' has eight rows, e410 to e455. Codes jump from e430 to e445.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '4' , 'Atitudes' ,  Null , 'e410' , 'Atitudes individuais de membros da família próxima')")

            ' This is statement 126. Every FA chapter '4' row uses 'Atitudes' with Capitulo '4'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '4' , 'Atitudes' ,  Null , 'e415' , 'Atitudes individuais de membros da família alargada')")

            ' This is statement 127, e420.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '4' , 'Atitudes' ,  Null , 'e420' , 'Atitudes individuais de amigos')")

            ' This is statement 128. As on the matching e325 row, the commas here sit inside the
            ' quoted description.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '4' , 'Atitudes' ,  Null , 'e425' , 'Atitudes individuais de conhecidos, pares, colegas, vizinhos e membros da comunidade')")

            ' This is statement 129, e430. The next code in this chapter is e445.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '4' , 'Atitudes' ,  Null , 'e430' , 'Atitudes individuais de pessoas em posições de autoridade')")

            ' This is statement 130. Unlike its neighbours, this DescricaoFuncao does not begin
            ' with 'Atitudes individuais', so a search on that prefix will not return this row.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '4' , 'Atitudes' ,  Null , 'e445' , 'Prestadores de cuidados pessoais e assistencia pessoais')")

            ' This is statement 131, e450.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '4' , 'Atitudes' ,  Null , 'e450' , 'Atitudes individuais de profissionais de saúde')")

            ' This is statement 132, e455, which ends FA chapter '4'. That takes the FA rows to 17
            ' + 8 = 25.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '4' , 'Atitudes' ,  Null , 'e455' , 'Atitudes individuais de outros profissionais')")

            ' FA chapter '5' has five rows, e515 to e580. This closes the list, so FA totals 7 + 3
            ' + 7 + 8 + 5 = 30 and the whole list 33 + 74 + 30 = 137.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '5' , 'Serviços, sistemas e políticas' ,  Null , 'e515' , 'Relacionados com a arquitectura e a construção')")

            ' This is statement 134. FA chapter '5' codes are widely spaced: e515, then e540, then
            ' e570.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '5' , 'Serviços, sistemas e políticas' ,  Null , 'e540' , 'Relacionados com os transportes')")

            ' This is statement 135. Capitulo '5' comes from the second character of 'e570'.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '5' , 'Serviços, sistemas e políticas' ,  Null , 'e570' , 'Relacionados  com a segurança social')")

            ' This is statement 136, e575, the second-to-last row of the list.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '5' , 'Serviços, sistemas e políticas' ,  Null , 'e575' , 'Relacionados  com o apoio social geral')")

            ' This is statement 137, the final entry, at list index 136. Any row added after it
            ' runs after every FC, AP and FA insert.
            lstsql.Add("INSERT INTO E_FactoresNEE (TipoFactor, Capitulo, DescricaoCapitulo, SubCapitulo, Codigo, DescricaoFuncao)" & _
                       " VALUES ('FA' , '5' , 'Serviços, sistemas e políticas' ,  Null , 'e580' , 'Relacionados  com a saúde')")

            ' Statements run one at a time in list order, so rows go in grouped by type (FC, then
            ' AP, then FA) and by chapter. The loop opens no transaction of its own. Whether rows
            ' already inserted remain after a later statement fails depends on ExecuteSQL.
            For Each sql In lstsql
                ' Every statement goes to the Basico connection, and all of them receive the same
                ' trailing argument.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql.ToString, 0)
            Next


        End Sub


    End Class

End Namespace
