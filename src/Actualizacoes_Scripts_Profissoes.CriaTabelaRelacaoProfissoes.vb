Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.DALMISI
Imports System.Text

Namespace LorroTix
Partial Public Class Actualizacoes_Scripts_Profissoes

#Region "Actualização BD - Alterações a partir da versão 21.09.2012 para 04.01.2013"

    ''' <summary>
    ''' Rebuilds Tmp_RelacaoProfissoes from scratch and fills it with 361 pairs, each mapping one
    ''' old occupation code and name to a new code and name. The old codes are all distinct and
    ''' listed in ascending order, from 0110 to 9999. The new codes are not distinct, because
    ''' several old occupations were merged into one new one. The mapping therefore runs from old to
    ''' new only; going from a new code back to an old one is ambiguous. The caller needs a
    ''' reachable BdItem.MISI database and the right to drop and create tables in the dbo schema.
    ''' </summary>
    Public Shared Sub CriaTabelaRelacaoProfissoes()

        ' Holds one batch of INSERT statements at a time; it is replaced after each send, not
        ' cleared.
        Dim str As New StringBuilder
        ' Used only for the DROP and CREATE statements; the INSERT batches are built in str.
        Dim query As String = ""

        ' eliminar se já existir
        Dim objInst As New ActualizacaoService
        ' Dropping an existing table first makes the method repeatable. Each run ends with exactly
        ' the rows listed here, never those rows added to what an earlier run left. Without the
        ' drop, the CREATE TABLE below would fail on a second run.
        Dim ExisteTabela As Boolean = objInst.VerificaExisteTabela("Tmp_RelacaoProfissoes")
        ' The DROP runs only when the table exists, since DROP TABLE on a missing table raises an
        ' error.
        If ExisteTabela Then
            ' Only the table itself is dropped. The CREATE below declares no index, key or
            ' constraint, so nothing of this method's making has to be removed separately.
            query = "DROP TABLE Tmp_RelacaoProfissoes "
            ' SQL.EmptyParam goes with this text, as with every call in this method. The table
            ' name and all row values are written into the statement strings themselves, not
            ' supplied as parameters.
            SQL.X(BdItem.MISI, query, SQL.EmptyParam)
        End If

        ' The table has no primary key, no unique index and no NOT NULL column, so the database
        ' enforces nothing about these rows. Each old code appears exactly once only because the
        ' list below is written that way. Codes are VARCHAR(50) text and names VARCHAR(255); a
        ' name longer than 255 characters fails its INSERT with a truncation error under the
        ' default ANSI_WARNINGS setting. The columns are VARCHAR, not NVARCHAR, so every N'...'
        ' literal is converted to the code page of the column collation on insert. Accented
        ' Portuguese letters survive under a Latin collation; any character that code page lacks
        ' is stored as '?'.
        query = "CREATE TABLE [dbo].Tmp_RelacaoProfissoes (CodProfAntigo VARCHAR(50) NULL, NomeProfAntigo VARCHAR(255) NULL, CodProfNovo VARCHAR(50) NULL, NomeProfNovo VARCHAR(255) NULL) "
        ' The table must exist before the first INSERT batch is sent, so this CREATE runs as its
        ' own command, ahead of all of them.
        SQL.X(BdItem.MISI, query, SQL.EmptyParam)

        ' Each row is its own INSERT statement, and all the rows of one batch are joined into one
        ' command string. Every fragment ends in "; " so that the next INSERT starts after a
        ' separator. T-SQL does not require the semicolon, which is why the last fragment of each
        ' batch ends with only a space. Values are written as literals, not parameters
        ' (SQL.EmptyParam), so an apostrophe inside a name has to be doubled as ''; otherwise it
        ' closes the string early and breaks the statement. This first batch covers old codes 0110
        ' to 2141, 40 rows. Codes are text with leading zeros, such as '0110', and must be kept
        ' and compared as strings so the four-digit form keeps its zero.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'0110', N'Oficiais', N'0112', N'Oficiais do Exército (NE)'); ")
        ' Old 0120 maps to new 0212, so the second digit changes from 1 to 2 while the leading
        ' zero stays. Both codes keep that zero only because they are quoted text, not numbers.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'0120', N'Sargentos', N'0212', N'Sargentos do Exército (NE)'); ")
        ' Old 0110, 0120 and 0130 map to new 0112, 0212 and 0312. Each new code ends in 12, and
        ' each keeps the old code's second digit as its third.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'0130', N'Praças', N'0312', N'Praças do Exército (NE)'); ")
        ' Equal digits in the two columns do not mean the same occupation. Old 1120 maps to new
        ' 1112, while new 1120 is the target of old 1210 two rows down. A CodProfNovo value must
        ' therefore never be looked up among the CodProfAntigo values, and the mapping must be
        ' applied to a record only once. Running converted data through the table again would move
        ' it to an unrelated code.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1120', N'Quadros Superiores da Administração Pública', N'1112', N'Dirigente superior da Administração Pública'); ")
        ' Old 1143 maps to new 1114. The new name ends in a space, which is stored as written, so
        ' the trimming advice given at the 7331 row applies here too.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1143', N'Dirigentes e Quadros Superiores de Organizações Humanitárias e Outras Organizações Especializadas', N'1114', N'Dirigente de organizações de interesse especial '); ")
        ' Old 1210 maps to new 1120, which is also an old code in this table. A column that holds
        ' 1120 cannot, by its value alone, be told to be converted or unconverted.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1210', N'Directores Gerais', N'1120', N'Director geral e gestor executivo, de empresas '); ")
        ' Old 1221 and old 1311 both land on new 1311, a many-to-one pair. This is one reason the
        ' table cannot be reversed from new code to old code.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1221', N'Directores de Produção e Exploração Agrícola e Similares', N'1311', N'Directores de produção na agricultura, produção animal e floresta'); ")
        ' Old 1222 and old 1312 both map to new 1321, so 1321 collects records from two old
        ' groups, and their name literals match exactly.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1222', N'Directores de Produção das Indústrias Transformadora e Extractiva', N'1321', N'Director das indústrias transformadoras'); ")
        ' Old 1223 and old 1313 both map to new 1323.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1223', N'Directores de Construção Civil e Obras Públicas', N'1323', N'Director das indústrias de construção e de engenharia civil'); ")
        ' Old 1224 and old 1314 both map to new 1420, with identical name literals in the two
        ' rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1224', N'Directores do Comércio Grossista e Retalhista', N'1420', N'Directores e gerentes, do comércio a retalho e por grosso'); ")
        ' Old 1225 maps to new 1411, while old 1315 maps to new 1412, one code higher. These two
        ' old codes therefore stay apart in the new list.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1225', N'Directores de Restauração e Hotelaria', N'1411', N'Director e gerente, de hotéis e similares'); ")
        ' New 1324 receives three old codes: 1226, 1235 and 1316. Any count of records per new
        ' code sums over all three.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1226', N'Directores de Transportes, Entrepostos e Telecomunicações', N'1324', N'Directores de compras, transportes, armazenagem, distribuição e relacionados'); ")
        ' Old 1227 maps to new 1346, and no other row in this list targets 1346.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1227', N'Directores de Empresas de Mediação e Prestação de Serviços', N'1346', N'Director de sucursais de bancos, serviços financeiros e de seguros'); ")
        ' New 1219 is shared by old 1228, 1317 and 1318; likewise new 1439 by old 1229 and 1319.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1228', N'Directores de Empresas de Serviços Pessoais, Limpeza e Similares', N'1219', N'Outros directores de serviços de negócios e de administração'); ")
        ' Old 1229 maps to new 1439. The new name ends in a space and is identical to the literal
        ' on the 1319 row, so the two merged rows agree on the name as well as the code.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1229', N'Directores de Produção, Exploração e Similares Não Classificados em Outra Parte', N'1439', N'Director e gerente de outros serviços, n.e. '); ")
        ' Old 1231 to 1237 map to seven different new codes. The one that is shared is 1235's
        ' target, 1324, which old 1226 and 1316 also reach.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1231', N'Directores de Serviços Administrativos e Financeiros', N'1211', N'Director financeiro'); ")
        ' Old 1232 maps to new 1212. The new name carries a trailing space that the old name
        ' lacks.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1232', N'Directores de Recursos Humanos e Relações de Trabalho', N'1212', N'Director de recursos humanos '); ")
        ' Old 1233 maps to new 1221, while old 1221 maps to new 1311. A record passed through
        ' twice would go from 1233 to 1221 and then to 1311.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1233', N'Directores de Vendas e Comercialização', N'1221', N'Directores de vendas e marketing'); ")
        ' Old 1234 maps to new 1222, and old 1222 maps to new 1321. This is the same two-step trap
        ' as the previous row: twice through the table gives 1321.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1234', N'Directores de Publicidade e Relações Públicas', N'1222', N'Directores de publicidade e de relações públicas '); ")
        ' Old 1235 maps to new 1324. Its name literal is identical to the one on the 1226 and 1316
        ' rows, so the merged rows agree on the name.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1235', N'Directores de Compras e Distribuição', N'1324', N'Directores de compras, transportes, armazenagem, distribuição e relacionados'); ")
        ' Old 1236 maps to new 1330. The parentheses in the new name are plain characters inside a
        ' quoted literal and need no escaping.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1236', N'Directores de Serviços Informáticos', N'1330', N'Directores dos serviços das tecnologias da informação e comunicação (TIC)'); ")
        ' Old 1237 maps to new 1223, whose digits are those of old 1223. That old row maps on to
        ' 1323, so a second pass would carry this record there.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1237', N'Directores de Serviços de Investigação e Desenvolvimento', N'1223', N'Directores de investigação e desenvolvimento'); ")
        ' Old 1311 keeps its digits as new 1311, the code old 1221 also reaches. In converted
        ' data, 1311 therefore covers both former occupations.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1311', N'Directores e Gerentes da Agricultura, Silvicultura e da Pesca', N'1311', N'Directores de produção na agricultura, produção animal e floresta'); ")
        ' Old 1312 joins old 1222 under new 1321, and the two name literals match exactly.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1312', N'Directores e Gerentes da Produção Industrial', N'1321', N'Director das indústrias transformadoras'); ")
        ' Old 1313 joins old 1223 under new 1323.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1313', N'Directores e Gerentes da Construção Civil', N'1323', N'Director das indústrias de construção e de engenharia civil'); ")
        ' Old 1314 joins old 1224 under new 1420.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1314', N'Directores e Gerentes do Comércio Grossista e Retalhista', N'1420', N'Directores e gerentes, do comércio a retalho e por grosso'); ")
        ' Old 1315 maps to new 1412, one above the 1411 that old 1225 reaches, so these two old
        ' codes stay separate.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1315', N'Directores e Gerentes de Restauração e Hotelaria', N'1412', N'Director e gerente de restauração (restaurantes e similares)'); ")
        ' Old 1316 is the last of the three old codes mapped to new 1324 in this list.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1316', N'Directores e Gerentes de Transportes e Telecomunicações', N'1324', N'Directores de compras, transportes, armazenagem, distribuição e relacionados'); ")
        ' Old 1317 maps to new 1219. It is the second of three old codes there: old 1228 precedes
        ' it and old 1318 follows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1317', N'Directores e Gerentes de Empresas de Mediação e Prestação de Serviços', N'1219', N'Outros directores de serviços de negócios e de administração'); ")
        ' Old 1318 is the third old code under new 1219. For example, a count of converted records
        ' under 1219 adds up those from 1228, 1317 and 1318.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1318', N'Directores e Gerentes de Empresas de Serviços Pessoais, de Limpeza e Similares', N'1219', N'Outros directores de serviços de negócios e de administração'); ")
        ' Old 1319 is the second old code under new 1439, after 1229.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'1319', N'Directores e Gerentes de Pequenas Empresas Não Classificados em Outra Parte', N'1439', N'Director e gerente de outros serviços, n.e. '); ")
        ' Rows whose old and new codes coincide, such as 2111 to 2113 here, still need their own
        ' row. The table is the whole mapping, so an old code missing from CodProfAntigo has no
        ' counterpart: an inner join drops the record, and an outer join gives NULL.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2111', N'Físicos e Astrónomos', N'2111', N'Físicos e astrónomos'); ")
        ' Old 2112 keeps its digits as new 2112, and only the name changes.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2112', N'Meteorologistas', N'2112', N'Meteorologista'); ")
        ' Old 2113 keeps its digits. The new name 'Químico ' ends in a space, so it is 8
        ' characters, not the 7 of the visible word.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2113', N'Químicos', N'2113', N'Químico '); ")
        ' Old 2114 keeps its digits. Its new name, shared with the 2115 row, ends in a space in
        ' both literals, so the two rows store the same text.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2114', N'Geólogos e Geofísicos', N'2114', N'Geólogos, geofísicos e oceanógrafos '); ")
        ' Old 2114 and 2115 both map to new 2114, and old 2121 and 2122 both map to new 2120.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2115', N'Oceanógrafos', N'2114', N'Geólogos, geofísicos e oceanógrafos '); ")
        ' Old 2121 maps to new 2120, which is not an old code in this list, so a second lookup of
        ' 2120 finds no row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2121', N'Matemáticos e Especialistas Similares', N'2120', N'Matemáticos, actuários, estaticistas e demógrafos'); ")
        ' Old 2122 carries the same new name literal as old 2121 for new 2120.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2122', N'Estaticistas', N'2120', N'Matemáticos, actuários, estaticistas e demógrafos'); ")
        ' Old 2131 moves to new 2519, leaving the 21xx group entirely, so the first two digits of
        ' a new code do not follow from the old ones.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2131', N'Analistas de Sistemas e Outros Especialistas de Informática', N'2519', N'Outros analistas e programadores, de software e aplicações'); ")
        ' Last row of the first batch, so it has no trailing semicolon.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2141', N'Arquitectos e Urbanistas', N'2162', N'Arquitecto paisagista') ")

        ' Sends the first batch of 40 rows. The 361 rows go out in nine calls: eight of 40 rows
        ' and a final one of 41 (8 × 40 + 41 = 361). This method opens no transaction spanning the
        ' calls, so nothing here rolls back earlier batches when a later one fails. Running the
        ' whole method again is the recovery, since it drops and recreates the table first.
        SQL.X(BdItem.MISI, str.ToString, SQL.EmptyParam)

        ' Replacing the StringBuilder after each send keeps the batches disjoint. Reusing the old
        ' one would send every earlier INSERT again, and with no key on the table those rows would
        ' be duplicated without any error. The same reset follows every call below.
        str = New StringBuilder
        ' Second batch, old codes 2142 to 2471, 40 rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2142', N'Engenheiros Civis e Engenheiros Técnicos Civis', N'2142', N'Engenheiros civis'); ")
        ' Old 2143 maps to new 2151, which is not an old code here. The old list also has no 2144
        ' row, so it skips from 2143 to 2145.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2143', N'Engenheiros Electrotécnicos e Engenheiros Técnicos Electrotécnicos', N'2151', N'Engenheiro electrotécnico'); ")
        ' Old 2145, 2146 and 2147 each map to the code one below: 2145 to 2144, 2146 to 2145 and
        ' 2147 to 2146.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2145', N'Engenheiros Mecânicos e Engenheiros Técnicos Mecânicos', N'2144', N'Engenheiro mecânico'); ")
        ' Old 2146 maps to new 2145, and old 2145 maps to new 2144. A record run through twice
        ' would go from 2146 to 2145 and then to 2144.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2146', N'Engenheiros Químicos e Engenheiros Técnicos Químicos', N'2145', N'Engenheiro químico '); ")
        ' Old 2147 maps to new 2146. One, two and three passes would give 2146, 2145 and 2144,
        ' each a different occupation.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2147', N'Engenheiros de Minas, Metalúrgicos e Engenheiros Técnicos de Minas e Similares', N'2146', N'Engenheiros de minas, metalurgia e relacionados'); ")
        ' Old 2148 maps to new 2165, and no other row in this list targets 2165.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2148', N'Engenheiros Geógrafos e Hidrógrafos', N'2165', N'Cartógrafo, agrimensor, topógrafo e similares'); ")
        ' Old 2211 and 2212 both map to new 2131; further down, old 2351 and 2352 both map to new
        ' 2351.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2211', N'Biológos e Especialistas Similares', N'2131', N'Biólogos, botânicos, zoólogos e especialistas relacionados'); ")
        ' Old 2212 shares new 2131 with old 2211, and both rows use the identical new name
        ' literal.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2212', N'Farmacologistas, Patologistas e Outros Especialistas das Ciências da Vida', N'2131', N'Biólogos, botânicos, zoólogos e especialistas relacionados'); ")
        ' Old 2213 maps to new 2132, the code next to 2131. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2213', N'Engenheiros Agrónomos e Engenheiros Técnicos Agrários', N'2132', N'Engenheiros agrónomos, florestais e consultores das pescas '); ")
        ' Old 2221 maps to new 2211, while old 2211 maps to new 2131. A second pass would move
        ' this record to 2131.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2221', N'Médicos', N'2211', N'Médicos generalistas'); ")
        ' Old 2222 maps to new 2261, which is not an old code here, so a repeated lookup finds no
        ' row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2222', N'Médicos Dentistas', N'2261', N'Médicos dentistas e estomatologistas'); ")
        ' Old 2223 maps to new 2250. The new name 'Veterinário ' ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2223', N'Veterinários', N'2250', N'Veterinário '); ")
        ' Old 2224 maps to new 2262, next to the 2261 that old 2222 reaches.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2224', N'Farmacêuticos', N'2262', N'Farmacêutico '); ")
        ' Old 2230 maps to new 2221, which is old 2221's code. That row leads to 2211, and old
        ' 2211 leads to 2131, so one, two and three passes give 2221, 2211 and 2131.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2230', N'Enfermeiros', N'2221', N'Enfermeiros e enfermeiros especialistas (excepto em saúde materna e obstétrica)'); ")
        ' Old 2310 keeps its digits as new 2310.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2310', N'Docentes do Ensino Universitário e de Estabelecimentos de Ensino Superior', N'2310', N'Professor dos ensinos universitário e superior'); ")
        ' Old 2320 maps to new 2330, a different number. Carrying the old digits over without this
        ' table would misfile every such record.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2320', N'Docentes do Ensino Básico (2º e 3º ciclos) e Secundário', N'2330', N'Professor dos ensinos básico (2º e 3º ciclos) e secundário'); ")
        ' Old 2351 keeps its digits. The new name literal ends in a space and is repeated exactly
        ' on the 2352 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2351', N'Outros Especialistas do Ensino', N'2351', N'Especialista em métodos de ensino '); ")
        ' Old 2352 maps to new 2351. The digits 2352 also appear as a new code, reached from old
        ' 3331, so 2352 stands for different rows in the two columns.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2352', N'Inspectores de Educação', N'2351', N'Especialista em métodos de ensino '); ")
        ' Old 2359 keeps its digits and is joined under new 2359 by old 3391 in the third batch.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2359', N'Outros Docentes do Ensino Superior, Básico, Secundário e Similares Não Classificados em Outra Parte', N'2359', N'Outros especialistas do ensino, n.e. '); ")
        ' Old 2411 keeps its digits. The new name is broader and ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2411', N'Contabilistas', N'2411', N'Contabilista, auditor, revisor oficial de contas e similares '); ")
        ' Old 2412 maps to new 2424, and no other row targets 2424.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2412', N'Especialistas em Assuntos de Pessoal e Informação Profissional', N'2424', N'Especialista em formação e desenvolvimento de recursos humanos'); ")
        ' Old 2419 maps to new 2422, while old 2422 maps to new 2612. A second pass would move
        ' this record to 2612.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2419', N'Especialistas de Profissões Administrativas e Comerciais Não Classificados em Outra Parte', N'2422', N'Especialista em políticas da administração'); ")
        ' Old 2421 maps to new 2611. The new name ends in two spaces, and both are stored.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2421', N'Advogados e Consultores Jurídicos', N'2611', N'Advogados e solicitadores  '); ")
        ' Old 2422 maps to new 2612. The digits 2422 also appear as a new code, the target of old
        ' 2419.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2422', N'Magistrados Judiciais', N'2612', N'Magistrado (Judicial e do Ministério Público)'); ")
        ' Old 2429 maps to new 2619, so old 2421, 2422 and 2429 move together from 242x to 261x.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2429', N'Advogados, Magistrados e Outros Juristas Não Classificados em Outra Parte', N'2619', N'Outros especialistas em assuntos jurídicos'); ")
        ' Old 2431 maps to new 2621, and the next row maps old 2432 to 2622, keeping their order.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2431', N'Arquivistas e Conservadores de Museus', N'2621', N'Arquivistas e curadores de museus'); ")
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2432', N'Bibliotecários e Documentalistas', N'2622', N'Bibliotecários e outros especialistas de informação relacionados'); ")
        ' Old 2441 to 2446 move from 244x to 263x, except 2444, which goes to 2643.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2441', N'Economistas', N'2631', N'Economista '); ")
        ' Old 2442 maps to new 2632.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2442', N'Sociólogos, Antropólogos e Similares', N'2632', N'Sociólogos, antropólogos e especialistas relacionados'); ")
        ' Old 2443 maps to new 2633. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2443', N'Historiadores e Especialistas das Ciências Políticas', N'2633', N'Filósofos, historiadores e especialistas de ciências políticas '); ")
        ' Old 2444 goes to 2643, outside the 263x run, so the old order is broken here: 2445 then
        ' maps to 2634.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2444', N'Filólogos, Tradutores e Intérpretes', N'2643', N'Filólogos, tradutores, intérpretes e outros linguistas '); ")
        ' Old 2445 maps to new 2634, one above the 2633 that old 2443 reaches.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2445', N'Psicólogos', N'2634', N'Psicólogo '); ")
        ' Old 2446 maps to new 2635. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2446', N'Especialistas do Trabalho Social', N'2635', N'Especialista do trabalho social '); ")
        ' Old 2451 maps to new 2641. Apart from the 2643 reached by old 2444, it is the only
        ' target in 264x.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2451', N'Escritores, Jornalistas e Similares', N'2641', N'Autor e escritor '); ")
        ' Old 2452 starts a run in which 2452 to 2455 map to 2651 to 2654 in order.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2452', N'Escultores, Pintores e Outros Artistas Similares', N'2651', N'Artistas de artes visuais (plásticas)'); ")
        ' Old 2453 maps to new 2652. Its name literal ends in a space and matches the one on the
        ' 3473 row exactly.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2453', N'Compositores, Músicos e Cantores', N'2652', N'Compositores, músicos e cantores '); ")
        ' Old 2454 maps to new 2653. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2454', N'Coreógrafos e Bailarinos', N'2653', N'Bailarinos e coreógrafos '); ")
        ' Old 2455 maps to new 2654. At about 100 characters, the new name is one of the longer
        ' ones here, but still well inside VARCHAR(255).
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2455', N'Actores, Encenadores e Realizadores', N'2654', N'Realizadores, encenadores, produtores e directores relacionados, de cinema, teatro, televisão e rádio'); ")
        ' Old 2460 maps to new 3413, and old 3413 (further down the list) maps to new 3334. This
        ' is the clearest case where a second pass over already converted data would do harm: a
        ' record converted from 2460 would move again, to 3334. Always tell old and new codes
        ' apart by the column they come from, never by their digits.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2460', N'Ministros de Culto e Membros de Ordens Religiosas', N'3413', N'Membro de ordem religiosa e técnicos de apoio religioso'); ")
        ' New 3359 is also the target of old 3449 in the fourth batch, so two old codes share it.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'2471', N'Técnicos da Administração Pública Não Classificados em Outra Parte', N'3359', N'Outros agentes de nível intermédio da Administração Pública, para aplicação da lei e similares') ")

        ' Sends the second batch, 40 rows.
        SQL.X(BdItem.MISI, str.ToString, SQL.EmptyParam)
        ' A new builder keeps each command to one batch. For 40 rows, the fixed text up to and
        ' including "VALUES (" is 117 characters per row, or 40 × 117 = 4,680 characters before
        ' any values.
        str = New StringBuilder

        ' Third batch, old codes 3111 to 3412, 40 rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3111', N'Técnicos de Ciências Físico--Químicas', N'3111', N'Técnicos das ciências físicas e químicas'); ")
        ' Old 3112 keeps its digits. The new name ends in a space, and the 3151 row repeats the
        ' same literal.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3112', N'Técnicos de Engenharia Civil', N'3112', N'Técnico de engenharia civil '); ")
        ' Old 3113 keeps its digits, so CodProfAntigo equals CodProfNovo on this row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3113', N'Técnicos de Electricidade', N'3113', N'Técnico de electricidade'); ")
        ' Old 3114 keeps its digits. The new name 'Técnico de electrónica ' ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3114', N'Técnicos de Electrónica e Telecomunicações', N'3114', N'Técnico de electrónica '); ")
        ' Old 3115 maps into a different leading digit (7311), the same new code that old 7311
        ' maps to. A new code cannot be derived from the first digits of the old one.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3115', N'Técnicos de Relojoaria', N'7311', N'Trabalhador qualificado do fabrico e reparação de instrumentos de precisão'); ")
        ' Old 3116 keeps its digits. There is no old 3117 row, so the list goes from 3116 to 3118.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3116', N'Técnicos Intermédios de Química Industrial', N'3116', N'Técnico de química industrial'); ")
        ' Old 3118 keeps its digits as new 3118.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3118', N'Desenhadores e Trabalhadores Similares', N'3118', N'Desenhadores e técnicos afins'); ")
        ' Old 3119 keeps its digits. At over 120 characters, its old name is among the longer
        ' ones, but still under the 255-character limit.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3119', N'Técnicos de Investigação Física e Química, do Fabrico Industrial e Trabalhadores Similares, Não Classificados em Outra Parte', N'3119', N'Outros técnicos das ciências físicas e de engenharia '); ")
        ' Old 3121 maps to new 2512. Old 8111 maps to new 3121, so 3121 in CodProfNovo and 3121 in
        ' CodProfAntigo belong to different rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3121', N'Programadores de Informática e Trabalhadores Similares', N'2512', N'Programador de software'); ")
        ' Old 3122 maps to new 3511. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3122', N'Operadores de Informática', N'3511', N'Técnico operador das tecnologias de informação e comunicação (TIC) '); ")
        ' Old 3123 maps to new 3139, which old 8172 in the eighth batch also reaches. Both rows
        ' use the same name literal.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3123', N'Técnicos de Robots Industriais', N'3139', N'Outros técnicos de controlo de processos industriais'); ")
        ' Old 3131 maps to new 3431, while old 3431 maps to new 3341. A second pass would move
        ' this record to 3341.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3131', N'Fotógrafos e Operadores de Aparelhos de Registo de Imagem e de Som', N'3431', N'Fotógrafo'); ")
        ' Old 3132's new name ends in a space and runs past 100 characters, still under the 255
        ' limit.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3132', N'Operadores de Equipamento de Emissões de Rádio, TV e Telecomunicações', N'3521', N'Técnicos de emissões de rádio e televisão e de gravação audiovisual e de sistemas de comunicações via rádio '); ")
        ' Old 3133 maps to new 3211, and old 3211 maps to new 3141. The 3211 row shows where
        ' further passes lead.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3133', N'Técnicos de Diagnóstico e Terapêutica', N'3211', N'Técnico de equipamento de diagnóstico e terapêutico'); ")
        ' Old 3141 to 3145 map to 3151 to 3155, each new code being the old one plus ten.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3141', N'Oficiais Maquinistas de Navios', N'3151', N'Oficial maquinista de navios'); ")
        ' Old 3142 maps to new 3152, which is also an old code here, mapped to 2263. A record
        ' already converted to 3152 must not be looked up again.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3142', N'Oficiais de Pilotagem', N'3152', N'Oficial de convés e piloto de navios'); ")
        ' Old 3143 maps to new 3153. Old 3213 maps to new 3143, so 3143 stands for different rows
        ' in the two columns.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3143', N'Pilotos de Aviões e Trabalhadores Similares', N'3153', N'Piloto de aeronaves'); ")
        ' Old 3144 maps to new 3154.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3144', N'Controladores de Tráfego Aéreo', N'3154', N'Controlador de tráfego aéreo'); ")
        ' Old 3145 maps to new 3155. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3145', N'Técnicos de Segurança Aérea', N'3155', N'Técnico de segurança de sistemas electrónicos aeronáuticos '); ")
        ' Old 3151 maps to new 3112, the same target as old 3112, so the codes 3112 and 3151 merge
        ' into one.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3151', N'Técnicos de Prevenção de Incêndios, Fiscais de Obras e Trabalhadores Similares', N'3112', N'Técnico de engenharia civil '); ")
        ' New 2263 is shared by old 3152 and old 3222.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3152', N'Inspectores e Técnicos de Segurança do Trabalho, Higiene, Controlo de Qualidade e Trabalhadores Similares', N'2263', N'Especialista em higiene e saúde, ambiental e laboral'); ")
        ' Old 3211 maps to new 3141, old 3141 maps to 3151, and old 3151 maps to 3112, which maps
        ' to itself. Passes one to three give 3141, 3151 and 3112, and after that the code stays
        ' put.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3211', N'Técnicos das Ciências da Vida', N'3141', N'Técnico das ciências da vida (excepto ciências médicas)'); ")
        ' Old 3213 maps to new 3143. There is no old 3212 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3213', N'Inspectores e Técnicos Agrários e Florestais', N'3143', N'Técnico florestal (inclui cinegético)'); ")
        ' Old 3222 is the second old code under new 2263, after 3152, and the name literals are
        ' identical.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3222', N'Técnicos Sanitários e Trabalhadores Similares', N'2263', N'Especialista em higiene e saúde, ambiental e laboral'); ")
        ' Old 3222, 3223, 3224, 3226 and 3229 map to 2263, 2265, 2267, 2264 and 2269, which do not
        ' follow the old order.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3223', N'Dietistas', N'2265', N'Dietista e nutricionista '); ")
        ' Old 3224 maps to new 2267.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3224', N'Optometristas e Ópticos', N'2267', N'Optometrista e óptico oftálmico'); ")
        ' Old 3225 maps to new 3251, staying in the 3xxx range while its neighbours move to 226x.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3225', N'Assistentes de Medicina Dentária', N'3251', N'Terapeuta e assistente dentário '); ")
        ' Old 3226 maps to new 2264, which sorts before old 3223's target 2265 even though 3226
        ' comes after 3223.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3226', N'Fisioterapeutas e Profissionais Similares', N'2264', N'Fisioterapeuta '); ")
        ' Old 3227 maps to new 3240.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3227', N'Técnicos e Assistentes Veterinários', N'3240', N'Técnico e assistente de veterinários'); ")
        ' Old 3228 maps to new 3213, while old 3213 maps to new 3143. A second pass would move
        ' this record to 3143.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3228', N'Técnicos de Farmácia', N'3213', N'Técnicos e assistentes farmacêuticos '); ")
        ' This name contains an en dash; it is kept only if the column collation's code page has
        ' that character, and otherwise it is stored as '?'.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3229', N'Profissionais Técnicos da Medicina – à Excepção dos Enfermeiros – Não Classificados em Outra Parte', N'2269', N'Outros profissionais da saúde, n.e. '); ")
        ' Old 3232 maps to new 3222, and old 3222 maps to new 2263, so twice through gives 2263.
        ' There is no old 3231 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3232', N'Parteiras', N'3222', N'Parteira'); ")
        ' Old 3241 maps to new 2230. Old 2230 maps to new 2221, so a second pass would move this
        ' record there.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3241', N'Especialistas da Medicina Tradicional', N'2230', N'Especialista em medicina tradicional e alternativa'); ")
        ' Old 3310 and 3311 both map to new 2341.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3310', N'Docentes do Ensino Básico, Primário e Pré-Primário', N'2341', N'Professor do ensino básico (1º ciclo) '); ")
        ' The old name contains an en dash, subject to the column code page as described at the
        ' 3229 row. The new name ends in a space and matches the 3310 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3311', N'Docentes do Ensino Básico – 1º Ciclo', N'2341', N'Professor do ensino básico (1º ciclo) '); ")
        ' Old 3321 maps to new 2342. Old 3412 maps to new 3321, so 3321 stands for different rows
        ' in the two columns.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3321', N'Educadores de Infância', N'2342', N'Educador de infância '); ")
        ' Old 3331 maps to new 2352, the digits of old 2352 in the second batch, which itself maps
        ' to 2351.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3331', N'Docentes de Educação Especial', N'2352', N'Professor do ensino especial'); ")
        ' Old 3391 joins old 2359 under new 2359.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3391', N'Profissionais do Ensino Não Classificados em Outra Parte', N'2359', N'Outros especialistas do ensino, n.e. '); ")
        ' Old 3411 maps to new 3311, and old 3311 maps to new 2341, so twice through gives 2341.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3411', N'Corretores de Bolsa, Cambistas e de Outros Serviços Financeiros', N'3311', N'Corretor de bolsa, cambista e similares'); ")
        ' Last row of the third batch, without a trailing semicolon.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3412', N'Agentes de Seguros', N'3321', N'Agente de seguros') ")

        ' Sends the third batch, 40 rows.
        SQL.X(BdItem.MISI, str.ToString, SQL.EmptyParam)
        ' Discarding the builder loses nothing. ToString already produced a separate string, and
        ' that string was the argument of the call above.
        str = New StringBuilder

        ' Fourth batch, old codes 3413 to 4213, 40 rows. This old 3413 is unrelated to the new
        ' 3413 that old 2460 maps to.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3413', N'Mediadores Oficiais', N'3334', N'Agente imobiliário e gestor de propriedades '); ")
        ' Old 3414 maps to new 4221, moving from 34xx to 42xx. There is no old 4221 in this list,
        ' so a repeated lookup finds no row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3414', N'Técnicos de Turismo', N'4221', N'Empregado das agências de viagens '); ")
        ' Old 3415 maps to new 3322, and old 3416 maps to 3323, keeping their order.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3415', N'Representantes Comerciais e Técnicos de Vendas', N'3322', N'Representante comercial '); ")
        ' Old 3416 maps to new 3323, one above the 3322 of the previous row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3416', N'Compradores', N'3323', N'Técnico de compras'); ")
        ' Old 3417 maps to new 3315. The new name ends in two spaces.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3417', N'Avaliadores e Leiloeiros', N'3315', N'Avaliador de imóveis, seguros e outros bens  '); ")
        ' Old 3421 maps to new 3324, while old 3475 maps to new 3421, so 3421 stands for different
        ' rows in the two columns.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3421', N'Corretores de Mercadorias', N'3324', N'Corretor comercial '); ")
        ' Old 3422 maps to new 3331, while old 3331 maps to new 2352.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3422', N'Agentes Concessionários', N'3331', N'Despachante, transitário e similares'); ")
        ' Old 3423 maps to new 3333. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3423', N'Técnicos da Área do Emprego', N'3333', N'Técnico da área do emprego '); ")
        ' Old 3429 maps to new 3339, keeping the final 9.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3429', N'Agentes Comerciais e Corretores, Não Classificados em Outra Parte', N'3339', N'Outros agentes de negócios '); ")
        ' Old 3431 maps to new 3341. Old 3131 maps to new 3431, so a record converted from 3131
        ' must not be passed through again.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3431', N'Profissionais de Nível Intermédio dos Serviços Administrativos', N'3341', N'Supervisor de pessoal administrativo '); ")
        ' Old 3432 maps to new 3411, old 3411 maps to 3311, and old 3311 maps to 2341. Passes one
        ' to three give 3411, 3311 and 2341.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3432', N'Profissionais de Nível Intermédio dos Serviços Jurídicos', N'3411', N'Técnico de nível intermédio dos serviços jurídicos e relacionados '); ")
        ' Old 3433 maps to new 3313, and old 3434 maps to 3314, keeping their order.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3433', N'Técnicos de Contabilidade e Trabalhadores Similares', N'3313', N'Técnicos administrativos de contabilidade'); ")
        ' Old 3434 maps to new 3314.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3434', N'Profissionais de Nível Intermédio dos Serviços Estatísticos, Matemáticos e Outros', N'3314', N'Técnicos de nível intermédio, de estatística, matemática e similares'); ")
        ' Old 3441 to 3443 map to 3351 to 3353, each new code being the old one minus 90.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3441', N'Inspectores e Técnicos das Alfândegas e Fronteiras', N'3351', N'Inspector de alfândega e de fronteira'); ")
        ' Old 3442 maps to new 3352. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3442', N'Inspectores das Finanças', N'3352', N'Agente da administração tributária '); ")
        ' Old 3443 maps to new 3353. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3443', N'Inspectores da Segurança Social', N'3353', N'Agente de serviços da segurança social '); ")
        ' New 3359 here is the same target as for old 2471, so these two old rows merge.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3449', N'Profissionais de Nível Intermédio da Administração Pública, das Alfândegas, dos Impostos e Trabalhadores Similares Não Classificados em Outra Parte', N'3359', N'Outros agentes de nível intermédio da Administração Pública, para aplicação da lei e similares'); ")
        ' Old 3450 maps to new 3355, and no other row targets 3355.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3450', N'Inspectores da Polícia Judiciária e Detectives', N'3355', N'Inspector e detective da polícia'); ")
        ' Old 3471 maps to new 2163, moving into the 2xxx range.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3471', N'Decoradores e Desenhadores Modelistas de Produtos Industriais e Comerciais', N'2163', N'Designers de produto, têxteis, moda e de interiores '); ")
        ' Old 3472 maps to new 2656. No row in this list targets 2655.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3472', N'Locutores e Apresentadores de Rádio, de Televisão e de Espectáculos', N'2656', N'Locutor e apresentador, de rádio, de televisão e de outros meios de comunicação'); ")
        ' Old 3473 shares new 2652 with old 2453.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3473', N'Músicos, Cantores e Bailarinos de Espectáculos de Variedades e Artistas Similares', N'2652', N'Compositores, músicos e cantores '); ")
        ' Old 3474 maps to new 2659.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3474', N'Artistas de Circo', N'2659', N'Outros artistas e intérpretes criativos das artes do espectáculo'); ")
        ' Old 3475 maps to new 3421, and old 3421 maps to new 3324, so twice through gives 3324.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3475', N'Atletas, Desportistas e Trabalhadores Similares', N'3421', N'Atletas e desportistas de competição '); ")
        ' Old 3476 maps to new 3435.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'3476', N'Toureiros, Cavaleiros Tauromáquicos e outros Profissionais Similares', N'3435', N'Outros técnicos de nível intermédio das actividades culturais e artísticas'); ")
        ' Old 4111 and 4112 both map to new 4131, while old 4131 a few rows down maps to new 4321.
        ' This is another case where the same digits mean different occupations in the two
        ' columns.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4111', N'Dactilógrafos', N'4131', N'Dactilógrafo e operador de processamento de texto'); ")
        ' Old 4112 joins old 4111 under new 4131, and both rows use the same name literal.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4112', N'Operadores de Equipamento de Teleinformação e Trabalhadores Similares', N'4131', N'Dactilógrafo e operador de processamento de texto'); ")
        ' Old 4113 maps to new 4132, while old 4132 maps to new 4322.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4113', N'Operadores de Registo de Dados', N'4132', N'Operador de registo de dados'); ")
        ' Old 4115 maps to new 4120. There is no old 4114 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4115', N'Secretários', N'4120', N'Técnico de secretariado'); ")
        ' Old 4121 maps to new 4311, and old 4122 maps to 4312, keeping their order.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4121', N'Empregados Administrativos de Contabilidade e Trabalhadores Similares', N'4311', N'Operador de contabilidade e escrituração comercial'); ")
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4122', N'Empregados Administrativos dos Serviços Financeiros e Trabalhadores Similares', N'4312', N'Operador dos serviços de estatística, financeiros e seguros'); ")
        ' Old 4131 maps to new 4321, which old 5121 in the next batch also reaches. The name
        ' literal ends in a space in both rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4131', N'Empregados de Aprovisionamento e Armazém', N'4321', N'Empregados de aprovisionamento e armazém '); ")
        ' Old 4132 maps to new 4322. The digits 4132 are also the new code reached from old 4113.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4132', N'Empregados do Planeamento e Apoio à Produção', N'4322', N'Empregado de serviços de apoio à produção'); ")
        ' Old 4133 maps to new 4323.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4133', N'Empregados dos Serviços de Transportes', N'4323', N'Empregado de controlo de registo dos serviços de transporte'); ")
        ' Old 4141 to 4143 map to 4411 to 4413, with the second and third digits swapped.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4141', N'Empregados de Biblioteca e Classificadores Arquivistas', N'4411', N'Empregado de biblioteca '); ")
        ' Old 4142 maps to new 4412.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4142', N'Carteiros e Trabalhadores Similares', N'4412', N'Carteiro e similares'); ")
        ' Old 4143 maps to new 4413.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4143', N'Codificadores, Revisores de Provas e Similares', N'4413', N'Codificador, revisor de provas e similares'); ")
        ' Old 4190 maps to new 4419. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4190', N'Outros Empregados de Escritório Não Classificados em Outra Parte', N'4419', N'Outro pessoal de apoio de tipo administrativo, n.e. '); ")
        ' Old 4211 maps to new 5230, which old 5220 in the next batch also maps to.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4211', N'Caixas e Bilheteiros', N'5230', N'Operadores de caixa e venda de bilhetes'); ")
        ' Old 4212 maps to new 4211, while old 4211 maps to new 5230, so twice through gives 5230.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4212', N'Caixas de Estabelecimentos Bancários', N'4211', N'Caixa bancário e similar'); ")
        ' Last row of the fourth batch, so it has no trailing semicolon. Old 4213 maps to new
        ' 4212, one step in the run that shifts 4212 to 4215 down by one.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4213', N'Empregados da Banca de Casinos e Similares', N'4212', N'Empregado de banca nos casinos e outros empregados de apostas') ")

        ' Sends the fourth batch, 40 rows.
        SQL.X(BdItem.MISI, str.ToString, SQL.EmptyParam)
        ' Eight such resets separate the nine batches, and this one follows the fourth.
        str = New StringBuilder

        ' Fifth batch, old codes 4214 to 7111, 40 rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4214', N'Penhoristas e Trabalhadores Similares', N'4213', N'Penhorista e prestamista '); ")
        ' Old 4215 maps to new 4214, and old 4214 maps to 4213. Each code from 4212 to 4215 shifts
        ' down by one, and old 4211 goes to 5230. Applying the table to a 4215 record once, twice,
        ' three, four and five times gives 4214, 4213, 4212, 4211 and 5230.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4215', N'Cobradores e Trabalhadores Similares', N'4214', N'Cobrador de facturas e similares'); ")
        ' Old 4222 maps to new 4229. There are no old rows from 4216 to 4221.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4222', N'Recepcionistas e Trabalhadores Similares', N'4229', N'Outro pessoal de recepção e de informação a clientes '); ")
        ' Old 4223 keeps its digits as new 4223, and no other row targets 4223.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'4223', N'Operadores de Exploração de Telecomunicações e Telefonistas', N'4223', N'Operador de central telefónica'); ")
        ' Old 5111 to 5113 keep their digits, and only the names change.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5111', N'Assistentes, Comissários e Trabalhadores Similares', N'5111', N'Assistentes de viagem e comissários '); ")
        ' Old 5112 keeps its digits as new 5112.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5112', N'Cobradores, Revisores de Bilhetes e Trabalhadores Similares dos Transportes', N'5112', N'Fiscal e cobrador de transportes públicos'); ")
        ' Old 5113 keeps its digits. The new name ends in two spaces.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5113', N'Guias-Intérpretes e Trabalhadores Similares', N'5113', N'Guia intérprete  '); ")
        ' Old 5121 shares new 4321 with old 4131.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5121', N'Ecónomos, Governantas e Trabalhadores Similares', N'4321', N'Empregados de aprovisionamento e armazém '); ")
        ' Old 5122 maps to new 5120, which is not an old code in this list. The new name ends in a
        ' space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5122', N'Cozinheiros e Trabalhadores Similares', N'5120', N'Cozinheiro '); ")
        ' Old 5123 maps to new 5131, and old 5131 maps to new 5311, so twice through gives 5311.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5123', N'Empregados de Mesa e Trabalhadores Similares', N'5131', N'Empregado de mesa '); ")
        ' Old 5131 maps to new 5311.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5131', N'Vigilantes de Crianças', N'5311', N'Auxiliar de cuidados de crianças'); ")
        ' Old 5132 maps to new 5321, and old 5133 maps to 5322, keeping their order.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5132', N'Assistentes Dentários e Trabalhadores Similares', N'5321', N'Auxiliar de saúde'); ")
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5133', N'Ajudantes Familiares', N'5322', N'Ajudante familiar'); ")
        ' Old 5139 maps to new 5329, keeping the final 9.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5139', N'Vigilantes, Assistentes Médicos e Trabalhadores Similares Não Classificados em Outra Parte', N'5329', N'Outros trabalhadores dos cuidados pessoais e similares nos serviços de saúde'); ")
        ' Old 5141 keeps its digits, though the new name differs.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5141', N'Cabeleireiros, Esteticistas, Massagistas e Trabalhadores Similares', N'5141', N'Cabeleireiro e barbeiro'); ")
        ' Old 5143 maps to new 5163, and old 5163 maps to new 5413, so twice through gives 5413.
        ' There is no old 5142 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5143', N'Agentes Funerários e Trabalhadores Similares', N'5163', N'Agentes funerários e embalsamadores'); ")
        ' Old 5149 maps to new 5169, while old 5169 maps to new 5419.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5149', N'Trabalhadores dos Serviços Directos e Particulares Não Classificados em Outra Parte', N'5169', N'Outros trabalhadores dos serviços pessoais, n.e.'); ")
        ' Old 5151 maps to new 5161, while old 5161 maps to new 5411.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5151', N'Astrólogos e Trabalhadores Similares', N'5161', N'Astrólogos, adivinhadores e similares'); ")
        ' Old 5161 to 5163 map to 5411 to 5413, and old 5169 maps to 5419, each keeping its last
        ' digit.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5161', N'Bombeiros', N'5411', N'Bombeiro'); ")
        ' Old 5162 maps to new 5412. The new name has a double space after its first comma, and it
        ' is stored as written.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5162', N'Agentes de Polícia', N'5412', N'Agentes da PSP,  Polícia Marítima, Polícia Municipal, sargentos e guardas da GNR'); ")
        ' Old 5163 maps to new 5413. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5163', N'Guardas dos Serviços Prisionais', N'5413', N'Guarda dos serviços prisionais '); ")
        ' Old 5169 maps to new 5419. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5169', N'Pessoal dos Serviços de Protecção e Segurança Não Classificados em Outra Parte', N'5419', N'Outro pessoal dos serviços de protecção e segurança '); ")
        ' Old 5210 maps to new 5241, and no other row targets 5241.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5210', N'Manequins e Outros Modelos', N'5241', N'Manequim e outros modelos '); ")
        ' Old 5220 maps to new 5230, while old 5230 on the next row maps to new 5211. A record
        ' converted here must not be looked up again.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5220', N'Vendedores e Demonstradores', N'5230', N'Operadores de caixa e venda de bilhetes'); ")
        ' Old 5230 maps to new 5211. The new name ends in two spaces.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'5230', N'Vendedores de Quiosque e de Mercados', N'5211', N'Vendedor em quiosque e em mercados  '); ")
        ' Old 6111 to 6130 keep their digits, and only the names change. This old name contains an
        ' en dash, subject to the column code page as at the 3229 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6111', N'Agricultores – Produção de Cereais e Vegetais', N'6111', N'Agricultor e trabalhador qualificado de cereais e outras culturas extensivas'); ")
        ' The old name again contains an en dash, and the new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6112', N'Arboricultores – Árvores e Arbustos', N'6112', N'Agricultor e trabalhador qualificado de culturas de árvores e arbustos '); ")
        ' Old 6113 keeps its digits. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6113', N'Floricultores, Horticultores e Viveiristas', N'6113', N'Agricultor e trabalhador qualificado, da horticultura, floricultura, de viveiros e jardins '); ")
        ' Old 6121 keeps its digits. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6121', N'Criadores de Animais e Produtores de Leite', N'6121', N'Produtores e trabalhadores qualificados na produção animal de carne e de leite '); ")
        ' Old 6122 keeps its digits. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6122', N'Produtores de Aves', N'6122', N'Avicultor e trabalhador qualificado da avicultura '); ")
        ' Old 6123 keeps its digits as new 6123.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6123', N'Apicultores', N'6123', N'Apicultor e sericicultor'); ")
        ' Old 6129 keeps its digits as new 6129.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6129', N'Criadores e Trabalhadores Qualificados do Tratamento de Animais Não Classificados em Outra Parte', N'6129', N'Outros produtores e trabalhadores qualificados da criação animal'); ")
        ' Old 6130 keeps its digits. At over 100 characters, the new name is among the longest
        ' here, still within 255.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6130', N'Agricultores e Trabalhadores Qualificados da Policultura, Criação e Tratamento de Animais', N'6130', N'Agricultor e trabalhador qualificado da agricultura e produção animal combinadas, orientados para o mercado '); ")
        ' Old 6141 and 6142 both map to new 6210, while old 6210 below maps to new 6330. A record
        ' already converted to 6210 must not be looked up again.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6141', N'Trabalhadores Florestais', N'6210', N'Trabalhadores qualificados da floresta e similares'); ")
        ' Old 6142 is the second old code under new 6210, and its name literal matches the 6141
        ' row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6142', N'Carvoeiros e Trabalhadores Similares', N'6210', N'Trabalhadores qualificados da floresta e similares'); ")
        ' Old 6151 to 6153 map to 6221 to 6223, each keeping its last digit.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6151', N'Aquacultores', N'6221', N'Aquicultores (aquacultores) e trabalhadores qualificados da aquicultura '); ")
        ' The old name contains an en dash, as do the old names of 6153 and 6210 below.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6152', N'Trabalhadores da Pesca – Pesca Local e Costeira', N'6222', N'Pescadores e trabalhadores qualificados da pesca em águas costeiras e interiores'); ")
        ' Old 6153 maps to new 6223.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6153', N'Trabalhadores da Pesca – Pesca do Largo', N'6223', N'Pescadores e trabalhadores qualificados da pesca do largo (alto mar)'); ")
        ' Old 6210 maps to new 6330, and no other row targets 6330. Its digits 6210 are also the
        ' new code shared by old 6141 and 6142.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'6210', N'Agricultores e pescadores – Agricultura e Pesca de Subsistência', N'6330', N'Agricultor e criador de animais de produção combinada, de subsistência '); ")
        ' Old 7111 maps to new 8111, while old 8111 in a later batch maps to new 3121.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7111', N'Mineiros, Trabalhadores de Pedreiras e Trabalhadores Similares', N'8111', N'Mineiros e trabalhadores das pedreiras') ")

        ' Sends the fifth batch, 40 rows.
        SQL.X(BdItem.MISI, str.ToString, SQL.EmptyParam)
        str = New StringBuilder

        ' Sixth batch, old codes 7112 to 7322, 40 rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7112', N'Carregadores de Fogo', N'7542', N'Carregador de fogo e dinamitador '); ")
        ' Old 7113 keeps its digits. Old 7123 maps to new 7114, one above.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7113', N'Canteiros e Polidores de Pedra', N'7113', N'Trabalhadores da pedra, canteiros e similares '); ")
        ' Old 7114 shares new 7549 with old 7451.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7114', N'Salineiros', N'7549', N'Trabalhador de outros ofícios, n.e.'); ")
        ' Old 7122 maps to new 7112, and old 7112 maps to new 7542, so twice through gives 7542.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7122', N'Pedreiros e Calceteiros', N'7112', N'Pedreiro, calceteiro e assentador de refractários '); ")
        ' Old 7123 maps to new 7114, while old 7114 maps to new 7549. The old name contains an en
        ' dash.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7123', N'Trabalhadores da Construção Civil e Obras Públicas – Betão Armado', N'7114', N'Trabalhadores de betão armado e similares'); ")
        ' Old 7124 maps to new 7115, which is not an old code here.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7124', N'Carpinteiros', N'7115', N'Carpinteiros e similares'); ")
        ' Old 7129 maps to new 7119, keeping the final 9.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7129', N'Trabalhadores da Construção Civil e Obras Públicas Não Classificados em Outra Parte', N'7119', N'Outros trabalhadores qualificados da construção das estruturas básicas e similares'); ")
        ' Old 7131 to 7136 each map to the code ten lower, 7121 to 7126. New 7121 is not an old
        ' code here, so a second lookup finds no row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7131', N'Telhadores', N'7121', N'Colocador de telhados e de coberturas '); ")
        ' Old 7132 maps to new 7122, old 7122 maps to 7112, and old 7112 maps to 7542. Passes one
        ' to three give 7122, 7112 and 7542.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7132', N'Assentadores de Revestimentos e Ladrilhadores', N'7122', N'Assentadores de revestimentos e ladrilhadores'); ")
        ' Old 7133 maps to new 7123, which is also an old code here, mapped to 7114.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7133', N'Estucadores', N'7123', N'Estucador'); ")
        ' Old 7134 maps to new 7124, while old 7124 maps to new 7115.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7134', N'Montadores de Isolamentos', N'7124', N'Trabalhador qualificado em isolamentos acústicos e térmicos'); ")
        ' Old 7135 maps to new 7125. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7135', N'Vidraceiros', N'7125', N'Vidraceiro '); ")
        ' Old 7136 maps to new 7126, the last code of the ten-lower run.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7136', N'Canalizadores', N'7126', N'Canalizador e montador de tubagens'); ")
        ' Old 7137 leaves that run and maps to new 7411, while old 7411 maps to new 7511.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7137', N'Electricistas da Construção Civil e Trabalhadores Similares', N'7411', N'Electricista de construções e similares '); ")
        ' Old 7141 to 7143 also map ten lower, to 7131 to 7133. Old 7141 goes to 7131, and a
        ' second pass would move it to 7121.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7141', N'Pintores da Construção Civil e Colocadores de Revestimentos', N'7131', N'Pintores de construções e trabalhadores similares'); ")
        ' Old 7142 maps to new 7132. One to four passes would give 7132, 7122, 7112 and 7542.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7142', N'Pintores de Superfícies Metálicas, Plastificadores e Envernizadores', N'7132', N'Pintores à pistola e envernizadores'); ")
        ' Old 7143 maps to new 7133. One to four passes would give 7133, 7123, 7114 and 7549.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7143', N'Limpadores de Fachadas e Limpa-Chaminés', N'7133', N'Limpadores de fachadas e de outras estruturas de edifícios'); ")
        ' Old 7211 keeps its digits. The old name contains an en dash.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7211', N'Fundidores – Moldadores e Macheiros', N'7211', N'Operador de fundição'); ")
        ' Old 7212 keeps its digits as new 7212.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7212', N'Soldadores e Maçariqueiros', N'7212', N'Soldadores e trabalhadores de corte a oxi-gás'); ")
        ' Old 7213 keeps its digits as new 7213.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7213', N'Caldeireiros, Latoeiros e Bate-Chapas', N'7213', N'Trabalhadores de chapas metálicas'); ")
        ' Old 7214 and 7215 both map to new 7215.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7214', N'Montadores de Estruturas Metálicas e Trabalhadores Similares', N'7215', N'Armador e montador de cabos metálicos'); ")
        ' Old 7215 keeps its digits as new 7215, and its name literal matches the 7214 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7215', N'Montadores de Cabos', N'7215', N'Armador e montador de cabos metálicos'); ")
        ' Old 7216 maps to new 7541, next to the 7542 that old 7112 reaches.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7216', N'Mergulhadores', N'7541', N'Mergulhador '); ")
        ' Old 7221 to 7224 keep their digits, and only the names change.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7221', N'Forjadores, Estampadores e Operadores de Prensas de Forjar', N'7221', N'Forjadores, ferreiros, operadores de prensas de forjar, estampadores e similares'); ")
        ' Old 7222's new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7222', N'Serralheiros Mecânicos e Trabalhadores Similares', N'7222', N'Serralheiro de moldes, cunhos, cortantes e similares '); ")
        ' Old 7223 keeps its digits, and old 8211 in the eighth batch joins it under new 7223. The
        ' old name contains an en dash.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7223', N'Afinadores – Operadores de Máquinas Ferramentas', N'7223', N'Reguladores e operadores de máquinas-ferramentas para trabalhar metais'); ")
        ' Old 7224 keeps its digits. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7224', N'Polidores de Metais e Afiadores de Ferramentas', N'7224', N'Rectificador de rodas, polidor e afiador de metais '); ")
        ' Old 7231 to 7233 keep their digits.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7231', N'Mecânicos e Ajustadores de Veículos a Motor', N'7231', N'Mecânico e reparador de veículos automóveis'); ")
        ' Old 7232's new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7232', N'Mecânicos de Motores de Avião', N'7232', N'Técnico de manutenção e reparação de motores de avião '); ")
        ' Old 7233's new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7233', N'Mecânicos e Ajustadores de Máquinas Industriais e Trabalhadores Similares', N'7233', N'Mecânico e reparador, de máquinas agrícolas e industriais '); ")
        ' Old 7241 maps to new 7412, and old 7412 maps to new 7512, so twice through gives 7512.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7241', N'Electromecânicos e Electricistas', N'7412', N'Electromecânico, electricista e instalador de máquinas e equipamentos eléctricos '); ")
        ' Old 7242 and 7243 both map to new 7421.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7242', N'Montadores e Reparadores de Aparelhagem Electrónica', N'7421', N'Mecânico e reparador de equipamentos electrónicos '); ")
        ' Old 7243 is the second old code under new 7421, and its name literal, trailing space
        ' included, matches the 7242 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7243', N'Reparadores de Aparelhos Receptores de Rádio e TV', N'7421', N'Mecânico e reparador de equipamentos electrónicos '); ")
        ' Old 7244 maps to new 7422, while old 7422 maps to new 7522. The new name ends in two
        ' spaces.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7244', N'Montadores e Reparadores de Instalações Telefónicas e Telegráficas', N'7422', N'Instalador e reparador, de tecnologias de informação e comunicação  '); ")
        ' Old 7245 maps to new 7413, while old 7413 maps to new 7513.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7245', N'Montadores e Reparadores de Linhas Eléctricas', N'7413', N'Instalador e reparador de linhas eléctricas'); ")
        ' Old 7311 keeps its digits and is the second old code under new 7311, after 3115.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7311', N'Mecânicos de Instrumentos de Precisão', N'7311', N'Trabalhador qualificado do fabrico e reparação de instrumentos de precisão'); ")
        ' Old 7312 keeps its digits as new 7312.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7312', N'Trabalhadores do Fabrico e Reparação de Instrumentos de Música', N'7312', N'Trabalhador qualificado do fabrico e afinação de instrumentos musicais'); ")
        ' Old 7313 keeps its digits as new 7313.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7313', N'Joalheiros e Lapidadores', N'7313', N'Joalheiros, ourives e trabalhadores de diamantes industriais'); ")
        ' Old 7321 maps to new 7314, which is not an old code here, while old 7343 maps to new
        ' 7321.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7321', N'Oleiros, Trabalhadores do Fabrico de Abrasivos e Trabalhadores Similares', N'7314', N'Oleiros e similares '); ")
        ' Last row of the sixth batch, so it has no trailing semicolon. Old 7322 maps to new 7315,
        ' while old 7341, 7346 and 8251 map to new 7322.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7322', N'Vidreiros, Moldadores, Cortadores, Polidores de Vidro e Trabalhadores Similares', N'7315', N'Sopradores, cortadores, polidores e acabadores, de vidro') ")

        ' Sends the sixth batch, 40 rows.
        SQL.X(BdItem.MISI, str.ToString, SQL.EmptyParam)
        str = New StringBuilder

        ' Seventh batch, old codes 7323 to 8142, 40 rows. Old 7323 and 7324 both map to new 7316.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7323', N'Lapidadores e Gravadores de Vidro e Cerâmica', N'7316', N'Lapidadores, gravadores e pintores-decoradores, de vidro, cerâmica e outros materiais '); ")
        ' Old 7324 is the second old code under new 7316, and both literals end in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7324', N'Pintores e Decoradores de Vidro, Cerâmica e Similares', N'7316', N'Lapidadores, gravadores e pintores-decoradores, de vidro, cerâmica e outros materiais '); ")
        ' The new name carries a long run of trailing spaces, and the whole string must still fit
        ' the 255-character column. SQL Server = comparisons ignore trailing spaces, but
        ' DATALENGTH and .NET string equality do not. Names read from this table should be trimmed
        ' before they are compared or shown.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7331', N'Artesãos de Artigos em Madeira e Materiais Similares', N'7317', N'Artesãos de artigos em madeira, cestaria e materiais similares                                                                                                                                                                                                 '); ")
        ' Old 7332 maps to new 7318, which old 7432 also reaches. The new name ends in a space in
        ' both rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7332', N'Artesãos de Artigos em Tecido, Couro e Materiais Similares', N'7318', N'Trabalhadores manuais de artigos têxteis, couro e materiais similares '); ")
        ' Old 7341 maps to new 7322, a target shared with old 7346 and 8251, while old 7322 itself
        ' maps to 7315.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7341', N'Compositores e Montadores de Artes Gráficas', N'7322', N'Serígrafo e outros operadores de impressão'); ")
        ' Old 7343 maps to new 7321, while old 7321 maps to new 7314. There is no old 7342 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7343', N'Gravadores e Fotogravadores de Artes Gráficas', N'7321', N'Operador de pré-impressão'); ")
        ' Old 7344 maps to new 8132, moving into the 8xxx range. Old 8224 also reaches 8132.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7344', N'Reveladores e Impressores em Câmara Escura', N'8132', N'Operador de máquinas para o fabrico de produtos fotográficos '); ")
        ' Old 7345 maps to new 7323, shared with old 8252, while old 7323 itself maps to 7316.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7345', N'Encadernadores e Trabalhadores Similares', N'7323', N'Encadernadores e similares'); ")
        ' Old 7346 is the second old code under new 7322, after 7341.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7346', N'Serígrafos e Trabalhadores Similares', N'7322', N'Serígrafo e outros operadores de impressão'); ")
        ' Old 7411 to 7416 map to 7511 to 7516, each new code being the old one plus 100.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7411', N'Magarefes, Cortadores de Carnes e Trabalhadores Similares da Preparação de Carnes e Peixes', N'7511', N'Preparadores de carne, peixe e similares'); ")
        ' Old 7412 maps to new 7512. Old 7241 maps to new 7412, so 7412 stands for different rows
        ' in the two columns.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7412', N'Padeiros, Pasteleiros e Confeiteiros', N'7512', N'Padeiros, pasteleiros e confeiteiros'); ")
        ' Old 7413 maps to new 7513. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7413', N'Trabalhadores do Fabrico de Produtos Lácteos', N'7513', N'Trabalhador do fabrico de produtos lácteos '); ")
        ' Old 7414 maps to new 7514.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7414', N'Conserveiros de Frutas, Legumes e Similares', N'7514', N'Conserveiro de frutas, legumes e similares'); ")
        ' Old 7415 maps to new 7515.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7415', N'Provadores e Seleccionadores de Produtos Alimentares e Bebidas', N'7515', N'Provadores e classificadores, de alimentos e bebidas'); ")
        ' Old 7416 maps to new 7516. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7416', N'Trabalhadores da Preparação do Tabaco', N'7516', N'Preparador e transformador, de tabaco e seus produtos '); ")
        ' Old 7421 to 7423 map to 7521 to 7523, again adding 100.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7421', N'Trabalhadores do Tratamento e Preparação de Madeiras e Cortiça', N'7521', N'Trabalhadores do tratamento da madeira e cortiça'); ")
        ' Old 7422 maps to new 7522, while old 7244 maps to new 7422.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7422', N'Marceneiros, Carpinteiros e Trabalhadores Similares', N'7522', N'Marceneiros e similares '); ")
        ' Old 7423 maps to new 7523, a target shared with old 8240.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7423', N'Operadores de Máquinas para Trabalhar Madeira e Cortiça', N'7523', N'Operador de máquinas e de equipamentos para trabalhar madeira e cortiça'); ")
        ' Same padded new name as for old 7331, so new 7317 receives two old codes.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7424', N'Cesteiros, Pinceleiros e Trabalhadores Similares.', N'7317', N'Artesãos de artigos em madeira, cestaria e materiais similares                                                                                                                                                                                                 '); ")
        ' Old 7431 maps to new 8151, shared with old 8261 and 8269, while old 8151 itself maps to
        ' 8131.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7431', N'Preparadores de Fibras', N'8151', N'Operador de máquinas para preparar, fiar e bobinar, fibras têxteis '); ")
        ' Old 7432 joins old 7332 under new 7318.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7432', N'Tecelões de Teares Manuais e Trabalhadores Similares', N'7318', N'Trabalhadores manuais de artigos têxteis, couro e materiais similares '); ")
        ' Old 7433 and 7434 both map to new 7531.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7433', N'Alfaiates, Costureiros e Chapeleiros', N'7531', N'Alfaiates, costureiros, peleiros e chapeleiros   '); ")
        ' Old 7434 is the second old code under new 7531. The name literal ends in three spaces in
        ' both rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7434', N'Peleiros e Trabalhadores Similares', N'7531', N'Alfaiates, costureiros, peleiros e chapeleiros   '); ")
        ' Old 7435 to 7437 map to 7532 to 7534, each new code being the old one plus 97.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7435', N'Riscadores e Cortadores de Moldes', N'7532', N'Riscador de moldes e cortadores, de tecido, couro e similares '); ")
        ' Old 7436 maps to new 7533. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7436', N'Costureiras, Bordadores e Trabalhadores Similares', N'7533', N'Trabalhadores de costura, bordados e similares '); ")
        ' Old 7437 maps to new 7534.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7437', N'Estofadores, Colchoeiros e Trabalhadores Similares', N'7534', N'Estofadores e similares'); ")
        ' Old 7441 maps to new 7535, and old 7442 maps to 7536. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7441', N'Curtidores, Preparadores e Acabadores de Peles e Trabalhadores Similares', N'7535', N'Curtidores, preparadores e acabadores, de peles '); ")
        ' Old 7442 maps to new 7536.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7442', N'Sapateiros, Trabalhadores de Calçado e do Couro', N'7536', N'Sapateiros e similares'); ")
        ' Old 7451 joins old 7114 under new 7549.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'7451', N'Trabalhadores de Artigos de Pirotecnia', N'7549', N'Trabalhador de outros ofícios, n.e.'); ")
        ' Old 8111 maps to new 3121, and old 3121 maps to new 2512. The old name contains an en
        ' dash.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8111', N'Condutores de Máquinas de Extracção – Minas e Pedreiras', N'3121', N'Encarregado da indústria extractiva'); ")
        ' Old 8112 keeps its digits as new 8112.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8112', N'Operadores de Instalações de Preparação de Minério e Rocha', N'8112', N'Operadores de instalações de processamento de minérios e rochas'); ")
        ' Old 8113 keeps its digits as new 8113.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8113', N'Sondadores', N'8113', N'Perfurador de poços, sondador e similares'); ")
        ' Old 8121 keeps its digits and is the first of the four old codes under new 8121.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8121', N'Operadores de Fornos de Minerais e de Fornos de Primeira Fusão de Metais', N'8121', N'Operadores de instalações de transformação de metais '); ")
        ' Old 8121 to 8124 all map to new 8121, four rows for one new code.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8122', N'Operadores de Fornos de Segunda Fusão de Metais, Vazadores de Fundição e Operadores de Laminagem', N'8121', N'Operadores de instalações de transformação de metais '); ")
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8123', N'Operadores de Tratamento Térmico de Metais', N'8121', N'Operadores de instalações de transformação de metais '); ")
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8124', N'Trefiladores e Estiradores', N'8121', N'Operadores de instalações de transformação de metais '); ")
        ' Old 8131 and 8139 both map to new 8181.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8131', N'Forneiros, Fundidores e Trabalhadores Similares de Vidro e Cerâmica', N'8181', N'Operadores de instalações do fabrico de vidro e produtos cerâmicos '); ")
        ' Old 8139 is the second old code under new 8181, and its name literal matches the 8131
        ' row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8139', N'Operadores de Instalações de Vidro e Cerâmica Não Classificados em Outra Parte', N'8181', N'Operadores de instalações do fabrico de vidro e produtos cerâmicos '); ")
        ' Old 8141 maps to new 8172, and old 8172 maps to new 3139, so twice through gives 3139.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8141', N'Operadores de Instalações para Trabalhar Madeiras e Cortiça', N'8172', N'Operador de instalações para o trabalho da madeira e cortiça'); ")
        ' New 8171 is written here without a trailing space, and in the next batch (old 8143) with
        ' one. Joins and grouping should use CodProfNovo, not NomeProfNovo.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8142', N'Operadores de Instalações do Fabrico de Pasta para Papel', N'8171', N'Operador de instalações para o fabrico de pasta de papel e de papel') ")

        ' Sends the seventh batch, 40 rows.
        SQL.X(BdItem.MISI, str.ToString, SQL.EmptyParam)
        str = New StringBuilder

        ' Eighth batch, old codes 8143 to 8278, 40 rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8143', N'Operadores de Instalações do Fabrico de Papel', N'8171', N'Operador de instalações para o fabrico de pasta de papel e de papel '); ")
        ' New 8131 receives seven old codes: 8151 to 8155, 8221 and 8222.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8151', N'Operadores de Instalações de Moagem e Trabalhadores Similares', N'8131', N'Operadores de instalações e máquinas do fabrico de produtos químicos '); ")
        ' Old 8152 maps to new 8131, while old 8262 maps to new 8152. The old name contains an en
        ' dash.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8152', N'Operadores de Fornos e de Aparelhos de Tratamento Térmico – Indústria Química', N'8131', N'Operadores de instalações e máquinas do fabrico de produtos químicos '); ")
        ' Old 8153 maps to new 8131, while old 8263 maps to new 8153.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8153', N'Operadores de Instalações de Filtração e Separação Químicas', N'8131', N'Operadores de instalações e máquinas do fabrico de produtos químicos '); ")
        ' Old 8154 maps to new 8131, while old 8264 maps to new 8154.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8154', N'Operadores de Aparelhos de Destilação, Reacção, Cristalização e Trabalhadores Similares', N'8131', N'Operadores de instalações e máquinas do fabrico de produtos químicos '); ")
        ' Old 8155 maps to new 8131, while old 8265 maps to new 8155. A record from 8265 passed
        ' through twice would end at 8131.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8155', N'Operadores de Instalações de Refinação e Armazenamento de Petróleo e Gás', N'8131', N'Operadores de instalações e máquinas do fabrico de produtos químicos '); ")
        ' New 8189 is shared by old 8159, 8219 and 8290.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8159', N'Operadores de Instalações de Tratamento Químico Não Classificados em Outra Parte', N'8189', N'Outros operadores de instalações fixas e de máquinas, n.e.'); ")
        ' Old 8161 maps to new 3131, old 3131 maps to 3431, and old 3431 maps to 3341. Passes one
        ' to three give 3131, 3431 and 3341.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8161', N'Operadores de Instalações de Produção de Energia', N'3131', N'Técnico de operação de instalações de produção de energia '); ")
        ' Old 8162 and 8163 both map to new 8182, with identical name literals.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8162', N'Operadores de Máquinas a Vapor e Caldeiras', N'8182', N'Operador de máquinas a vapor e caldeiras'); ")
        ' Old 8163 is the second old code under new 8182.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8163', N'Operadores de Incineradores, Instalações de Tratamento de Água e Trabalhadores Similares', N'8182', N'Operador de máquinas a vapor e caldeiras'); ")
        ' Old 8172 shares new 3139 with old 3123.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8172', N'Operadores de Robots Industriais', N'3139', N'Outros técnicos de controlo de processos industriais'); ")
        ' Old 8211 joins old 7223 under new 7223. The old name contains an en dash.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8211', N'Operadores de Máquinas-Ferramentas – Trabalho em Série dos Metais', N'7223', N'Reguladores e operadores de máquinas-ferramentas para trabalhar metais'); ")
        ' Old 8212 maps to new 8114, and no other row targets 8114. Old 8282 maps to new 8212.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8212', N'Operadores de Máquinas do Fabrico de Cimento e outros Produtos Químicos e de Transformação de Pedras', N'8114', N'Operadores de máquinas para trabalhar cimento, pedra e outros minerais'); ")
        ' Old 8219 is the second of three old codes under new 8189. Old 8284 and 8285 map to new
        ' 8219.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8219', N'Operadores de Máquinas para Trabalhar Metais e Produtos Minerais Não Classificados em Outra Parte', N'8189', N'Outros operadores de instalações fixas e de máquinas, n.e.'); ")
        ' Old 8221 maps to new 8131, the sixth old code there.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8221', N'Operadores de Máquinas de Fabricar Produtos Farmacêuticos e Cosméticos', N'8131', N'Operadores de instalações e máquinas do fabrico de produtos químicos '); ")
        ' Old 8222 is the seventh old code under new 8131.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8222', N'Trabalhadores dos Explosivos', N'8131', N'Operadores de instalações e máquinas do fabrico de produtos químicos '); ")
        ' Old 8223 maps to new 8122, while old 8122 maps to new 8121.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8223', N'Operadores de Máquinas do Tratamento das Superfícies dos Metais', N'8122', N'Operador de máquinas de revestimento, metalização e acabamento de metais'); ")
        ' Old 8224 joins old 7344 under new 8132. The name literal ends in a space in both rows.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8224', N'Operadores de Máquinas de Revelação', N'8132', N'Operador de máquinas para o fabrico de produtos fotográficos '); ")
        ' Old 8229 maps to new 8142, shared with old 8232, while old 8142 itself maps to 8171.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8229', N'Operadores de Máquinas do Fabrico de Produtos Químicos Não Classificados em Outra Parte', N'8142', N'Operador de máquinas para o fabrico de produtos de matérias plásticas'); ")
        ' Old 8231 maps to new 8141, old 8141 maps to 8172, and old 8172 maps to 3139. Passes one
        ' to three give 8141, 8172 and 3139.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8231', N'Operadores de Máquinas do Fabrico de Artigos de Borracha', N'8141', N'Operador de máquinas para o fabrico de produtos de borracha'); ")
        ' Old 8232 is the second old code under new 8142, and its literal matches the 8229 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8232', N'Operadores de Máquinas do Fabrico de Artigos de Plástico', N'8142', N'Operador de máquinas para o fabrico de produtos de matérias plásticas'); ")
        ' Old 8240 joins old 7423 under new 7523.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8240', N'Operadores de Máquinas do Fabrico de Artigos em Madeira e Cortiça', N'7523', N'Operador de máquinas e de equipamentos para trabalhar madeira e cortiça'); ")
        ' Old 8251 is the third old code under new 7322, after 7341 and 7346. The old name
        ' contains an en dash.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8251', N'Operadores de Máquinas de Imprimir – Artes Gráficas', N'7322', N'Serígrafo e outros operadores de impressão'); ")
        ' Old 8252 joins old 7345 under new 7323.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8252', N'Operadores de Máquinas de Encadernação', N'7323', N'Encadernadores e similares'); ")
        ' Old 8253 maps to new 8143, while old 8143 maps to new 8171.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8253', N'Cartonageiros e Operadores de Máquinas de Cartonagem', N'8143', N'Operador de máquinas para o fabrico de produtos de papel'); ")
        ' Old 8261 maps to new 8151, after 7431. The literal, trailing space included, matches the
        ' 7431 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8261', N'Operadores de Máquinas de Fiar, Torcer e Bobinar', N'8151', N'Operador de máquinas para preparar, fiar e bobinar, fibras têxteis '); ")
        ' Old 8262 to 8266 map to 8152 to 8156, each new code being the old one minus 110.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8262', N'Afinadores, Preparadores e Operadores de Teares (Tecelões)', N'8152', N'Operador de máquinas de tecer e tricotar '); ")
        ' Old 8263 maps to new 8153.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8263', N'Operadores de Máquinas para Confecção', N'8153', N'Operador de máquinas de costura'); ")
        ' Old 8264 maps to new 8154.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8264', N'Operadores de Máquinas de Tratamento de Produtos Têxteis', N'8154', N'Operador de máquinas de branquear, tingir e limpar, tecidos e outros têxteis'); ")
        ' Old 8265 maps to new 8155.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8265', N'Operadores de Máquinas de Preparação de Peles e Couro', N'8155', N'Operador de máquinas para preparar peles com pêlo e couro'); ")
        ' Old 8266 maps to new 8156, which is not an old code here.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8266', N'Operadores de Máquinas do Fabrico de Calçado e Artigos de Couro', N'8156', N'Operador de máquinas de fabrico de calçado e similares'); ")
        ' New 8151 is written here without the trailing space it has for old 7431 and 8261; the
        ' code is the same.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8269', N'Operadores de Máquinas Têxteis e de Vestuário Não Classificados em Outra Parte', N'8151', N'Operador de máquinas para preparar, fiar e bobinar, fibras têxteis'); ")
        ' New 8160 receives nine old codes: 8271 to 8278 in this batch and 8279 in the next. For
        ' example, counting records by new code puts all nine under 8160.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8271', N'Operadores de Máquinas de Preparação de Carne e Peixe', N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares'); ")
        ' Old 8272 is the second of the nine old codes under new 8160.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8272', N'Operadores de Máquinas de Fabrico de Produtos Lácteos', N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares'); ")
        ' Old 8273 is the third old code under new 8160.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8273', N'Operadores de Máquinas de Moagem', N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares'); ")
        ' Old 8274 is the fourth old code under new 8160.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8274', N'Operadores de Máquinas de Fabrico de Produtos de Padaria, Pastelaria e Produtos à Base de Cereais', N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares'); ")
        ' Old 8275 is the fifth old code under new 8160.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8275', N'Operadores de Máquinas de Tratamento de Frutas e Legumes', N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares'); ")
        ' Old 8276 is the sixth old code under new 8160.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8276', N'Operadores de Máquinas da Produção e Refinação de Açúcar', N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares'); ")
        ' Old 8277 is the seventh old code under new 8160.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8277', N'Operadores de Máquinas da Preparação de Chá, Café e Cacau', N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares'); ")
        ' Last row of the eighth batch, without a trailing semicolon.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8278', N'Cervejeiros e Operadores de Máquinas da Preparação de Vinhos e de Outras Bebidas', N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares') ")

        ' Sends the eighth batch, 40 rows.
        SQL.X(BdItem.MISI, str.ToString, SQL.EmptyParam)
        str = New StringBuilder

        ' Ninth and last batch, old codes 8279 to 9999, 41 rows. This new 8160 name ends in two
        ' spaces, unlike the rows above.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8279', N'Operadores de Máquinas do Fabrico do Tabaco', N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares  '); ")
        ' Old 8281 maps to new 8211, and old 8211 maps to new 7223, which maps to itself.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8281', N'Montadores de Construções Mecânicas', N'8211', N'Montador de maquinaria mecânica'); ")
        ' Old 8282 maps to new 8212, while old 8212 maps to new 8114. There is no old 8283 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8282', N'Montadores de Aparelhagem Eléctrica e Electrónica', N'8212', N'Montador de equipamentos eléctricos e electrónicos'); ")
        ' Old 8284 maps to new 8219, while old 8219 itself maps to 8189.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8284', N'Montadores de Artigos em Metal, Borracha e Materiais Plásticos', N'8219', N'Outros trabalhadores da montagem '); ")
        ' Old 8285 is the second old code under new 8219. Its literal ends in a space and matches
        ' the 8284 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8285', N'Montadores de Artigos em Madeira', N'8219', N'Outros trabalhadores da montagem '); ")
        ' Old 8290 is the third old code under new 8189, after 8159 and 8219.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8290', N'Outros Operadores de Máquinas e Trabalhadores da Montagem Não Classificados em Outra Parte', N'8189', N'Outros operadores de instalações fixas e de máquinas, n.e.'); ")
        ' Old 8311 keeps its digits as new 8311.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8311', N'Maquinistas de Locomotivas', N'8311', N'Maquinista de locomotivas'); ")
        ' Old 8312 keeps its digits as new 8312.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8312', N'Manobradores de Estação e Trabalhadores Similares', N'8312', N'Guarda-freios, agulheiro e agente de manobras de caminhos-de-ferro'); ")
        ' Old 8322 keeps its digits, while old 8323 and 8324 move to 8331 and 8332.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8322', N'Condutores de Veículos Ligeiros', N'8322', N'Motoristas de automóveis ligeiros, táxis e carrinhas '); ")
        ' Old 8323 maps to new 8331, and old 8331 maps to new 8341, so twice through gives 8341.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8323', N'Condutores de Veículos Pesados de Passageiros e Carros Eléctricos', N'8331', N'Motoristas de autocarros e guarda-freios de eléctricos '); ")
        ' Old 8324 maps to new 8332, while old 8332 maps to new 8342.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8324', N'Condutores de Veículos Pesados de Mercadorias', N'8332', N'Motorista de veículos pesados de mercadorias'); ")
        ' Old 8331 to 8334 map to 8341 to 8344, each new code being the old one plus ten.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8331', N'Condutores de Máquinas Agrícolas e Florestais', N'8341', N'Operador de máquinas agrícolas e florestais, móveis'); ")
        ' Old 8332 maps to new 8342.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8332', N'Condutores de Máquinas de Escavação e Terraplanagem', N'8342', N'Operador de máquinas de escavação, terraplenagem e similares'); ")
        ' Old 8333 maps to new 8343.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8333', N'Operadores de Gruas e de Outros Aparelhos de Elevação e Transporte', N'8343', N'Operador de gruas, guindastes e similares'); ")
        ' Old 8334 maps to new 8344. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8334', N'Operadores de Veículos e Equipamentos de Elevação', N'8344', N'Operador de empilhadores '); ")
        ' Old 8340 maps to new 8350. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'8340', N'Mestres, Marinheiros e Trabalhadores Similares', N'8350', N'Tripulação de convés de navios e similares '); ")
        ' Old 9111 maps to new 5212, while old 9131 maps to new 9111.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9111', N'Vendedores Ambulantes de Produtos Comestíveis', N'5212', N'Vendedor ambulante de produtos alimentares'); ")
        ' Old 9112 maps to new 9520, and old 9120 to new 9510.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9112', N'Vendedores Ambulantes de Produtos Não Comestíveis', N'9520', N'Vendedor ambulante (excepto de alimentos) '); ")
        ' Old 9113 maps to new 5243, and no other row targets 5243.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9113', N'Vendedores por Telefone e ao Domicílio', N'5243', N'Vendedor ao domicílio '); ")
        ' New 9510 is not an old code in this list, so a repeated lookup finds no row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9120', N'Engraxadores e Trabalhadores Similares', N'9510', N'Prestador de serviços na rua'); ")
        ' Old 9131 maps to new 9111, and old 9111 maps to new 5212, so twice through gives 5212.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9131', N'Pessoal de Limpeza de Casas Particulares e Trabalhadores Similares', N'9111', N'Trabalhador de limpeza em casas particulares'); ")
        ' Old 9132 maps to new 9112, while old 9112 maps to new 9520.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9132', N'Pessoal de Limpeza de Escritórios, Hotéis e Trabalhadores Similares', N'9112', N'Trabalhador de limpeza em escritórios, hotéis e outros estabelecimentos'); ")
        ' Old 9133 maps to new 9121. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9133', N'Lavadeiras e Engomadores de Roupa', N'9121', N'Lavadeiro e engomador de roupa '); ")
        ' Old 9141 maps to new 5153. The old name contains an en dash.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9141', N'Pessoal de Vigilância e Limpeza – Prédios e Outros Edifícios', N'5153', N'Porteiro de edifícios'); ")
        ' Old 9142 maps to new 9129. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9142', N'Lavadores de Vidros, de Veículos e Colocadores de Anúncios', N'9129', N'Outro trabalhador de limpeza manual '); ")
        ' Old 9151 maps to new 9621. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9151', N'Estafetas, Distribuidores, Bagageiros e Trabalhadores Similares', N'9621', N'Estafetas, bagageiros e distribuidores '); ")
        ' Old 9152 maps to new 5414.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9152', N'Porteiros, Guardas e Trabalhadores Similares', N'5414', N'Segurança (vigilante privado), porteiros e similares'); ")
        ' Old 9153 maps to new 9629. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9153', N'Controladores de Salas de Jogos e Trabalhadores Similares', N'9629', N'Outras profissões elementares, n.e. '); ")
        ' Old 9162 maps to new 9613. There is no old 9161 row.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9162', N'Cantoneiros de Limpeza e Trabalhadores Similares', N'9613', N'Cantoneiros de limpeza, empregados de lavabos e similares'); ")
        ' Old 9211 keeps its digits as new 9211.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9211', N'Trabalhadores Agrícolas Não Qualificados', N'9211', N'Trabalhador não qualificado da agricultura (exclui horticultura e floricultura)'); ")
        ' Old 9212 and 9213 map to 9215 and 9216, each new code being the old one plus three.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9212', N'Trabalhadores Florestais Não Qualificados', N'9215', N'Trabalhador não qualificado da floresta '); ")
        ' Old 9213 maps to new 9216.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9213', N'Trabalhadores das Pescas Não Qualificados', N'9216', N'Trabalhadores não qualificados, da pesca e aquicultura'); ")
        ' Old 9311 keeps its digits. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9311', N'Trabalhadores Não Qualificados das Minas', N'9311', N'Trabalhadores não qualificados das minas e pedreiras '); ")
        ' Old 9312 keeps its digits. The new name ends in a space.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9312', N'Serventes da Construção Civil e Obras Públicas, Porta Miras e Trabalhadores Similares', N'9312', N'Trabalhador não qualificado de engenharia civil '); ")
        ' Old 9313 shares new 7132 with old 7142.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9313', N'Enceradores e Trabalhadores Similares da Construção Civil', N'7132', N'Pintores à pistola e envernizadores'); ")
        ' Old 9321 maps to new 9612.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9321', N'Ensaiadores e Outros Trabalhadores Similares', N'9612', N'Trabalhador da triagem de resíduos'); ")
        ' Old 9322 maps to new 9329.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9322', N'Trabalhadores Não Qualificados da Indústria Transformadora', N'9329', N'Outros trabalhadores não qualificados da indústria transformador'); ")
        ' Old 9332 keeps its digits as new 9332.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9332', N'Condutores de Veículos de Tracção Animal', N'9332', N'Condutor de veículos de tracção animal'); ")
        ' Old 9333 keeps its digits as new 9333.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9333', N'Carregadores e Descarregadores de Mercadorias', N'9333', N'Carregadores e descarregadores não qualificados de mercadorias'); ")
        ' 9998 and 9999 map to themselves with identical names, so records with an unknown
        ' profession or none keep their code through the conversion.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9998', N'Profissão Desconhecida', N'9998', N'Profissão Desconhecida'); ")
        ' Final row of the whole list, without a trailing semicolon.
        str.Append("INSERT INTO [dbo].[Tmp_RelacaoProfissoes] ([CodProfAntigo], [NomeProfAntigo], [CodProfNovo], [NomeProfNovo]) VALUES (N'9999', N'Sem Profissão', N'9999', N'Sem Profissão') ")

        ' Sends the last batch, 41 rows. After it the table holds 361 rows, one for each old code
        ' from 0110 to 9999.
        SQL.X(BdItem.MISI, str.ToString, SQL.EmptyParam)

    End Sub

#End Region

End Class
End Namespace
