' Produces, as text, a single SQL Server batch that fills the EscolasPrivado_MISI table with a
' fixed list of 94 private schools, each with its key, code, name and DRE value.
' ColocaEscolasPrivadasNaTabela appends three things to one StringBuilder in order: an
' IDENTITY_INSERT ON switch, one INSERT per school, and the matching OFF switch. It then hands the
' finished string back without touching any database. No state is kept between calls, so every
' call yields the same text, and running that text more than once repeats the same explicit keys.
Namespace LorroTix
''' <summary>
''' Has no fields and is never instantiated by the shown code. Its one Shared method is called on
''' the class name, and the seeded data lives only in the string literals below, so changing the
''' list of schools means editing those literals directly.
''' </summary>
Public Class Actualizacoes_Scripts_EscolasPrivadas       'USADO SO PARA A ACTUALIZACAO ONDE AS ESCOLAS PRIVADAS PASSARAM PARA TABELA EM BD

    ''' <summary>
    ''' Returns the complete batch as one string, and the caller decides when and on which
    ''' connection to execute it. The fixed order of switch on, 94 inserts, then switch off is what
    ''' lets the explicit key values be accepted. Because the keys are hard-coded, executing the
    ''' result against a table that already holds keys 1 to 94 would try to insert those keys a
    ''' second time.
    ''' </summary>
    Public Shared Function ColocaEscolasPrivadasNaTabela() As String

        ' One builder collects every fragment. Each INSERT ends with a space after its semicolon,
        ' so the statements stay separated once they are concatenated into one line of SQL.
        Dim comando As New System.Text.StringBuilder


        ' SQL Server rejects explicit values for an identity column unless IDENTITY_INSERT is ON
        ' for that table, and only one table per session may have it ON at a time. Switching it on
        ' first is what lets PK_EscolasPrivadoMISI receive 1, 2, 3 and so on instead of generated
        ' numbers. Without this line the INSERTs below, which all supply that column, would be
        ' refused.
        comando.Append("SET IDENTITY_INSERT [dbo].[EscolasPrivado_MISI] ON ; ")
        ' Every literal carries the N prefix, so SQL Server reads it as Unicode text and accented
        ' letters such as the é in Colégio are kept rather than passed through a non-Unicode code
        ' page. Codigo is sent as text rather than a number so the leading zero survives:
        ' N'0101356' keeps all seven characters, while the number 101356 would lose the zero.
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (1, N'0101356', N'Instituto Duarte de Lemos', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (2, N'0102475', N'Colégio de Albergaria', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (3, N'0103414', N'Colégio Salesiano de S. João Bosco', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (4, N'0103685', N'Colégio de Nossa Senhora da Assunção', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (5, N'0105730', N'Colégio D. José I', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (6, N'0105871', N'Estabelecimento de Ensino de Santa Joana', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (7, N'0109937', N'Colégio Liceal de Santa Maria de Lamas', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (8, N'0114711', N'Instituto de Promoção Social da Bairrada', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (9, N'0118500', N'Colégio Diocesano de Nossa Senhora da Apresentação', N'DREC') ; ")
        ' Across this list the DRE column receives one of four codes: DREC, DREN, DREAlentejo and
        ' DREL. This row is the first to use DREAlentejo, and any code that compares against these
        ' values has to use exactly these spellings.
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (10, N'0203266', N'Cooperativa de Ensino do Concelho de Alvito', N'DREAlentejo') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (11, N'0205247', N'Externato António Sérgio', N'DREAlentejo') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (12, N'0211889', N'Colégio de Nossa Senhora da Graça', N'DREAlentejo') ; ")
        ' Rows are listed in ascending Codigo order, and the keys 1 to 94 follow that order
        ' without gaps. For example, row 12 has 0211889 and row 13 has 0302294. A school added
        ' later needs a key above 94 unless the existing keys are renumbered as well.
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (13, N'0302294', N'Colégio La Salle', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (14, N'0302759', N'DIDÁLVI - Cooperativa de Ensino de Alvito - S. Pedro, CRL.', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (15, N'0303829', N'Externato Infante D. Henrique', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (16, N'0304101', N'Externato de S. Miguel de Refojos', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (17, N'0308231', N'Instituto de Silva Monteiro', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (18, N'0312014', N'Externato Delfim Ferreira', N'DREN') ; ")
        ' The hyphen inside the name is plain text within the quotes. It does not start a SQL
        ' comment, because that needs two hyphens outside a literal.
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (19, N'0312137', N'Escola Cooperativa de Vale - S. Cosme', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (20, N'0312395', N'DIDAXIS - Cooperativa de Ensino', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (21, N'0314247', N'Colégio de Vizela', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (22, N'0405457', N'Colégio Ultramarino de Nossa Senhora da Paz', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (23, N'0407570', N'Colégio da Torre Dona Chama', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (24, N'0503337', N'Externato de Nossa Senhora dos Remédios', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (25, N'0504900', N'Externato Capitão Santiago de Carvalho', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (26, N'0508983', N'Instituto de S.Tiago - Cooperativa de Ensino, CRL', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (27, N'0509151', N'Instituto Vaz Serra', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (28, N'0602068', N'Escola Pedro Teixeira', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (29, N'0602859', N'Centro de Estudos Educativos de Ançã', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (30, N'0603065', N'Colégio de S. José', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (31, N'0603089', N'Instituto Educativo de Lordemão', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (32, N'0603176', N'Colégio de S. Martinho', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (33, N'0603332', N'Colégio da Rainha St.ª Isabel', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (34, N'0603413', N'Cooperativa de Ensino de Coimbra', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (35, N'0603425', N'Instituto Educativo de Souselas', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (36, N'0603668', N'Colégio Imaculada Conceição', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (37, N'0603760', N'Instituto de Almalaguês', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (38, N'0603954', N'Colégio de S. Teotónio', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (39, N'0605247', N'Colégio de Quiaios', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (40, N'0615733', N'Instituto Pedro Hispano', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (41, N'0907452', N'Escola Regional Dr. José Dinis da Fonseca', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (42, N'0908526', N'Externato de N.ª Sr.ª de Fátima', N'DREC') ; ")
        ' Designacao is not unique in this list. Keys 41 and 43 carry the same name with codes
        ' 0907452 and 0911065, so anything that looks a school up should use Codigo or the key,
        ' not the name.
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (43, N'0911065', N'Escola Regional Dr. José Dinis da Fonseca', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (44, N'0911511', N'Externato Secundário do Soito', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (45, N'0912615', N'Externato Evaristo Nogueira', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (46, N'1001807', N'Externato Cooperativo da Benedita', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (47, N'1003860', N'Instituto Vasco da Gama', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (48, N'1004260', N'Colégio de S. Mamede', N'DREC') ; ")
        ' DRE cannot be derived from the code prefix. Codes starting with 10 appear under more
        ' than one value: 1006058 here is DREL, while 1009075 two rows below is DREC, and 1001807
        ' earlier is also DREL.
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (49, N'1006058', N'Colégio Rainha D. Leonor', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (50, N'1006571', N'Colégio Frei S. Cristóvão', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (51, N'1009075', N'Colégio Senhor dos Milagres', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (52, N'1009234', N'Colégio Dinis de Melo', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (53, N'1009346', N'Colégio Dr. Luís Pereira da Costa', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (54, N'1009432', N'Colégio Conciliar de Maria Imaculada', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (55, N'1009618', N'Colégio de N.ª Sr.ª do Rosário de Fátima', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (56, N'1009954', N'Escola de Formação Social Rural de Leiria', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (57, N'1011314', N'Externato Dom Fuas Roupinho', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (58, N'1015274', N'Instituto D. João V', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (59, N'1015283', N'Externato Liceal de Albergaria dos Doze', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (60, N'1015672', N'Colégio João de Barros', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (61, N'1015777', N'Colégio de Cidade Roda', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (62, N'1016869', N'Instituto Educativo do Juncal', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (63, N'1102623', N'Externato João Alberto Faria', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (64, N'1105158', N'Escola Salesiana de Manique', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (65, N'1106900', N'Colégio de S. João de Brito', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (66, N'1107198', N'Externato Bartolomeu Dias', N'DREL') ; ")
        ' Parentheses, commas and periods inside a name need no escaping because they sit inside
        ' the quoted literal. Only a single quote would end the literal early.
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (67, N'1107521', N'Externato de S. José de Sacavém (ENSICOOP)', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (68, N'1107850', N'Externato Júlio César', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (69, N'1109661', N'Colégio Miramar', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (70, N'1109902', N'Colégio Santo André', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (71, N'1113045', N'Externato de Penafirme', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (72, N'1301129', N'Colégio de S. Gonçalo de Amarante', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (73, N'1301633', N'Externato de Vila Meã', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (74, N'1304792', N'Externato Liceal Paulo VI', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (75, N'1306390', N'Instituto de Educação e Desenvolvimento (INED)', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (76, N'1312798', N'Colégio dos Órfãos do Porto', N'DREN') ; ")
        ' The mark after Nun is an acute accent character, not an ASCII apostrophe, so it does not
        ' close the SQL literal. A name with a real apostrophe would have to be written with it
        ' doubled, as in N'Nun''Álvares', or the batch would break at that point.
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (77, N'1314647', N'Instituto Nun´ Álvares', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (78, N'1317332', N'Colégio de Gaia', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (79, N'1317481', N'Colégio Internato dos Carvalhos', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (80, N'1416918', N'Colégio Infante Santo', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (81, N'1421117', N'Colégio de S. Miguel', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (82, N'1421201', N'Colégio do Sagrado Coração de Maria', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (83, N'1421978', N'Centro de Estudos de Fátima', N'DREL') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (84, N'1602658', N'ANCORENSIS - Cooperativa de Ensino', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (85, N'1609003', N'Externato das Neves', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (86, N'1610453', N'Colégio de Campos', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (87, N'1706232', N'Escola Profissional das Minas da Borralha', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (88, N'1708233', N'Colégio Salesiano de Poiares', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (89, N'1714112', N'Colégio Nossa Senhora da Boavista', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (90, N'1805344', N'Escola de Formação Social Rural de Lamego', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (91, N'1813608', N'Externato D. Afonso Henriques', N'DREN') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (92, N'1823105', N'Colégio da Imaculada Conceição', N'DREC') ; ")
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (93, N'1823487', N'Colégio da Via Sacra', N'DREC') ; ")
        ' Key 94 is the highest value inserted. SQL Server moves the identity's current value up
        ' to the largest explicit value inserted when that is higher, so rows added later without
        ' an explicit key are numbered after 94 rather than reusing one of these keys.
        comando.Append("INSERT INTO [dbo].[EscolasPrivado_MISI] ([PK_EscolasPrivadoMISI], [Codigo], [Designacao], [DRE]) VALUES (94, N'1823500', N'Escola Básica Integrada e Secundária Jean Piaget', N'DREC') ; ")
        ' Switches explicit key insertion back off, so later inserts in the same session return to
        ' generated keys and another table can turn IDENTITY_INSERT on. As the final statement it
        ' needs no trailing semicolon.
        comando.Append("SET IDENTITY_INSERT [dbo].[EscolasPrivado_MISI] OFF ")

        ' ToString joins the fragments in the order they were appended. Nothing is executed here,
        ' and because the result is a single batch, a caller that runs it through one command
        ' sends all 94 rows in one round trip.
        Return comando.ToString()

    End Function
End Class
End Namespace
