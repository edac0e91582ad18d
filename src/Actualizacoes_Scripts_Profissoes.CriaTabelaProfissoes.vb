Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports System.Text

Namespace LorroTix
Partial Public Class Actualizacoes_Scripts_Profissoes

    ''' <summary>
    ''' Rebuilds Tmp_Profissoes on every call. It drops the table when present, creates it with two
    ''' columns, then appends rows in twelve insert batches. Eleven batches hold 40 statements and
    ''' the last holds 4, so there are 444 rows in all (11 × 40 + 4). The DROP discards whatever the
    ''' table held before, including rows or columns added to it outside this method. No transaction
    ''' is opened here around the steps, and each batch is a separate SQL.X call.
    ''' </summary>
    Public Shared Sub CriaTabelaProfissoes()
        ' Reassigned after each batch call, so at any time it holds only the batch being built.
        Dim strSql As New StringBuilder
        ' Q carries only the drop and create statements. The inserts are built in strSql.
        Dim Q As String = ""

        ' DAd is used only for the existence check. Every statement, including the drop, goes
        ' through SQL.X.
        Dim DAd As New LorroTix.DALMISI.ActualizacaoService

        ' In SQL Server a plain DROP TABLE on a table that does not exist raises an error, so the
        ' drop is sent only when VerificaExisteTabela returns True for this name. The name checked
        ' here, the name dropped, the name created and the name in every INSERT must all stay
        ' identical. Renaming the table means changing all of them, including the 444 insert
        ' statements.
        If DAd.VerificaExisteTabela("Tmp_Profissoes") Then
            ' The CREATE below fails if a table of this name still exists. This drop must
            ' therefore be sent before it whenever the check is True.
            Q = "DROP TABLE Tmp_Profissoes "
            ' The drop is sent as a call of its own, with SQL.EmptyParam because its text carries
            ' no values. Nothing in this method catches exceptions, so if this call throws, the
            ' method ends here. The CREATE and all twelve insert batches are then skipped, and
            ' whatever the table held before may still be in place.
            SQL.X(BdItem.MISI, Q, SQL.EmptyParam)
        End If

        ' The table gets no primary key, unique constraint or index. A code inserted twice is kept
        ' as two rows, and row order follows no rule. Any reader that needs one row per code, or a
        ' sorted list, has to ask for that in its own query. Both columns accept NULL, although
        ' every insert below supplies both values. CodProf allows 50 characters, while every code
        ' below uses exactly four. NomeProf is VARCHAR rather than NVARCHAR, so the N'...'
        ' literals are converted to the code page of the column's collation when stored. Letters
        ' such as ã, ç or ó come through only if that code page contains them.
        Q = "CREATE TABLE [dbo].Tmp_Profissoes (CodProf VARCHAR(50) NULL, NomeProf VARCHAR(255) NULL) "

        ' The create must come before every insert. The inserts name CodProf and NomeProf
        ' explicitly, so renaming either column here means changing all 444 statements.
        SQL.X(BdItem.MISI, Q, SQL.EmptyParam)

        ' Each fragment is one complete INSERT ending in "; ". Fragments can therefore be added,
        ' removed or reordered within a batch without touching their neighbours. Names sit inside
        ' single quotes. A name that itself contains an apostrophe must write it twice (''), or
        ' the literal ends early and the whole batch text fails to parse. This first batch starts
        ' at code 3111, and batches follow no numeric order overall.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3111', N'Técnicos das ciências físicas e químicas'); ")
        ' Like many names below, this one ends in a space inside the quotes. Nothing here trims
        ' it, so it reaches the table as written. SQL Server's = comparison ignores trailing
        ' spaces, but DATALENGTH counts them.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3112', N'Técnico de engenharia civil '); ")
        ' This is the fourth row of the first batch. Like every fragment, it repeats the full
        ' column list. Its two literals bind by position to CodProf and NomeProf as named in that
        ' list, whatever order the columns have in the table.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3113', N'Técnico de electricidade'); ")
        ' This value is stored with its trailing space, 23 characters in all. LEN ignores trailing
        ' spaces and returns 22 for it. A length check written with LEN and one that counts the
        ' stored text can therefore differ by one for this row, and for every other name that ends
        ' in a space.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3114', N'Técnico de electrónica '); ")
        ' Names mix plural forms such as Técnicos with singular ones such as Técnico in the next
        ' row, and nothing here normalises them. An exact = search for 'Técnico' misses the plural
        ' rows. A prefix search such as LIKE 'Técnico%' matches both forms.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3115', N'Técnicos e inspectores de mecânica '); ")
        ' Every code in this method is four digits. A reader that writes WHERE CodProf = 3116,
        ' with a number, makes SQL Server convert CodProf to INT, because INT ranks higher than
        ' VARCHAR. That works only while every stored code is made of digits, as all of these are.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3116', N'Técnico de química industrial'); ")
        ' The phrase indústria extractiva appears again in 3121 and, in plural form, in 1322. A
        ' search such as LIKE '%extractiva%' finds this row together with those two. Two of the
        ' three rows are in this batch, and 1322 is in the ninth.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3117', N'Técnico da metalurgia de base e da indústria extractiva '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3118', N'Desenhadores e técnicos afins'); ")
        ' Codes ending in 9, like 3119 here, carry an Outros name, and so do 3139, 3259 and 3339
        ' later on. The table does not link such rows to a group. Any grouping has to be derived
        ' from the leading digits of the code.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3119', N'Outros técnicos das ciências físicas e de engenharia '); ")
        ' Three consecutive codes, 3121 to 3123, start with Encarregado. A prefix search such as
        ' LIKE 'Encarregado%' returns them and also 5151 and 5222, which sit in the fourth batch.
        ' Name prefixes do not line up with code groups.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3121', N'Encarregado da indústria extractiva'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3122', N'Encarregado da indústria transformadora'); ")
        ' This name ends in a space. Concatenation keeps trailing spaces, so NomeProf + ' - ' +
        ' CodProf gives 'Encarregado da construção  - 3123', with two spaces before the dash.
        ' Comparisons with = ignore that same padding.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3123', N'Encarregado da construção '); ")
        ' Codes jump from 3123 to 3131 here, so adding 1 to a code does not find the next row.
        ' Because every code is four zero-padded characters, the next entry is the smallest
        ' CodProf greater than the current one in a string comparison.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3131', N'Técnico de operação de instalações de produção de energia '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3132', N'Técnicos de operação de incineradores e de instalações de tratamento de água '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3133', N'Técnico de controlo de instalações da indústria química'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3134', N'Técnico de operação de instalações de refinação de petróleo e gás natural '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3135', N'Técnico de controlo de instalações de produção de metais '); ")
        ' 3139 follows 3135, and 3136 to 3138 are absent. The range 3131 to 3139 spans nine
        ' possible values but holds six rows: 3131, 3132, 3133, 3134, 3135 and 3139. Counting rows
        ' from a code span therefore gives no fixed answer.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3139', N'Outros técnicos de controlo de processos industriais'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3141', N'Técnico das ciências da vida (excepto ciências médicas)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3142', N'Técnicos da agricultura e da produção animal'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3143', N'Técnico florestal (inclui cinegético)'); ")
        ' CodProf is fixed-width text, so LIKE '315%' returns exactly the five rows 3151 to 3155.
        ' A numeric copy of the column would need converting back to text before the same prefix
        ' test could be used.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3151', N'Oficial maquinista de navios'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3152', N'Oficial de convés e piloto de navios'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3153', N'Piloto de aeronaves'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3154', N'Controlador de tráfego aéreo'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3155', N'Técnico de segurança de sistemas electrónicos aeronáuticos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3211', N'Técnico de equipamento de diagnóstico e terapêutico'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3212', N'Técnicos de laboratório de anatomia patológica e medicina'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3213', N'Técnicos e assistentes farmacêuticos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3214', N'Técnico de próteses médicas e dentárias'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3221', N'Auxiliar de enfermagem '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3222', N'Parteira'); ")
        ' 3230 is the only code with the prefix 323, and it ends in 0 rather than 1. The same
        ' ending appears at 3240 and later at 4110, 4120 and 5120. A reader that assumes each
        ' subgroup starts at a code ending in 1 misses these rows.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3230', N'Profissionais de nível intermédio da medicina tradicional e complementar'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3240', N'Técnico e assistente de veterinários'); ")
        ' The prefix 325 spans two batches. 3251 to 3256 are in this first batch, and 3257 to 3259
        ' open the second. LIKE '325%' returns all nine rows only after both calls have run.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3251', N'Terapeuta e assistente dentário '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3252', N'Técnico de registos médicos e de informação sobre saúde'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3253', N'Técnico dos serviços de saúde comunitária'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3254', N'Técnicos de óptica ocular e de contactologia'); ")
        ' Commas and parentheses inside the quotes belong to the name. Only the comma between the
        ' two quoted literals separates the CodProf and NomeProf values.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3255', N'Técnico e assistente, de fisioterapia e similares'); ")
        ' The last statement of each batch has no closing semicolon, which T-SQL accepts. When a
        ' row is added after it, give this statement the same "; " ending the others use, so every
        ' statement in the batch keeps the same separator.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3256', N'Assistente de médicos') ")

        ' Sends the first 40 inserts, codes 3111 to 3256, to SQL.X as one string, against the same
        ' database item as the drop and create. The values are literals inside the text, which is
        ' why SQL.EmptyParam is passed and no parameters are built.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)

        ' A fresh builder is required before each new batch. Reusing the old one would put the
        ' first 40 inserts into the next batch's text a second time, and the table has no key that
        ' would reject such repeats. The same reset follows every batch call below.
        strSql = New StringBuilder()

        ' This is the 41st INSERT and the first of the second batch. It is sent only if the first
        ' batch's SQL.X call returned without throwing. An exception there would leave the method
        ' before this builder is filled.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3257', N'Inspectores e técnicos, da saúde, do trabalho e ambiente'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3258', N'Pessoal de ambulâncias'); ")
        ' The periods in n.e. are plain characters inside the literal and need no escaping. A text
        ' search for that abbreviation has to match the periods as written.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3259', N'Outros profissionais de nível intermédio da saúde, n.e.'); ")
        ' Corretor starts this name and also 3324 later in the same batch, so LIKE 'Corretor%'
        ' returns both. The rows are not adjacent in code order: 3312 to 3323 lie between them.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3311', N'Corretor de bolsa, cambista e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3312', N'Agentes de crédito e empréstimos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3313', N'Técnicos administrativos de contabilidade'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3314', N'Técnicos de nível intermédio, de estatística, matemática e similares'); ")
        ' This name ends in two spaces. Without them it is 43 characters, which is what LEN
        ' reports, while the stored value holds 45. Both spaces survive concatenation, as the
        ' single space does in other rows.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3315', N'Avaliador de imóveis, seguros e outros bens  '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3321', N'Agente de seguros '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3322', N'Representante comercial '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3323', N'Técnico de compras'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3324', N'Corretor comercial '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3331', N'Despachante, transitário e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3332', N'Organizador de conferências e eventos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3333', N'Técnico da área do emprego '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3334', N'Agente imobiliário e gestor de propriedades '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3339', N'Outros agentes de negócios '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3341', N'Supervisor de pessoal administrativo '); ")
        ' Secretário opens 3342, 3343 and 3344. Whether LIKE 'Secretario%', typed without the
        ' accent, also matches these rows depends on the accent sensitivity of the column's
        ' collation. Under an accent-sensitive collation it finds none of them.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3342', N'Secretário da área jurídica'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3343', N'Secretário administrativo e executivo'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3344', N'Secretário da área da medicina '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3351', N'Inspector de alfândega e de fronteira'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3352', N'Agente da administração tributária '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3353', N'Agente de serviços da segurança social '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3354', N'Agente de serviços de licenciamento '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3355', N'Inspector e detective da polícia'); ")
        ' This is one of the longer names here, and it is still far below the 255 characters
        ' NomeProf allows. It holds a capitalised phrase, Administração Pública, inside lower-case
        ' text. The text is stored exactly as typed, with no case folding.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3359', N'Outros agentes de nível intermédio da Administração Pública, para aplicação da lei e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3411', N'Técnico de nível intermédio dos serviços jurídicos e relacionados '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3412', N'Técnico de nível intermédio de apoio social'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3413', N'Membro de ordem religiosa e técnicos de apoio religioso'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3421', N'Atletas e desportistas de competição '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3422', N'Treinadores, instrutores e árbitros, de desportos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3423', N'Instrutores e monitores de actividade física e recreação '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3431', N'Fotógrafo'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3432', N'Decorador'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3433', N'Técnicos de galerias, bibliotecas, arquivos e museus'); ")
        ' Chefe de cozinha here, Cozinheiro at 5120 and Ajudante de cozinha at 9412 share a stem.
        ' LIKE '%cozinh%' finds Cozinheiro, with its capital C, only under a case-insensitive
        ' collation. Under a case-sensitive one it returns only 3434 and 9412.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3434', N'Chefe de cozinha'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3435', N'Outros técnicos de nível intermédio das actividades culturais e artísticas'); ")
        ' Both 3511 and the next row end with '(TIC)', but only this one has a space after the
        ' parenthesis. An = test ignores that difference. RIGHT(NomeProf, 5), however, returns
        ' 'TIC) ' for 3511 and '(TIC)' for 3512.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3511', N'Técnico operador das tecnologias de informação e comunicação (TIC) '); ")
        ' This 80th INSERT closes the second batch. The literal ends with ') ' and no semicolon,
        ' so the string passed to SQL.X ends in a space, which T-SQL treats as plain whitespace.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3512', N'Técnico de apoio aos utilizadores das tecnologias da informação e comunicação (TIC)') ")

        ' Second batch, codes 3257 to 3512, sent to the same database item as the first.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)

        ' This reset sits after the SQL.X call, whose ToString argument has already copied the
        ' batch text. Placing it before that call would send an empty string for the second batch,
        ' and rows 41 to 80 would never be inserted.
        strSql = New StringBuilder

        ' This is the 81st INSERT and the first of the third batch. 3513 directly follows 3512,
        ' which closed the second batch, so adjacent codes fall on either side of a batch boundary
        ' here as well.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3513', N'Técnico em redes e sistemas de computadores'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3514', N'Técnico da Web'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3521', N'Técnicos de emissões de rádio e televisão e de gravação audiovisual e de sistemas de comunicações via rádio '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'3522', N'Técnico de telecomunicações'); ")
        ' Inside this one batch the codes jump from 3522 to 4110. Batches are cut by statement
        ' count, so a single call can cover rows from different first digits.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4110', N'Empregado de escritório em geral'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4120', N'Técnico de secretariado'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4131', N'Dactilógrafo e operador de processamento de texto'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4132', N'Operador de registo de dados'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4211', N'Caixa bancário e similar'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4212', N'Empregado de banca nos casinos e outros empregados de apostas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4213', N'Penhorista e prestamista '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4214', N'Cobrador de facturas e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4221', N'Empregado das agências de viagens '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4222', N'Empregado dos centros de chamadas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4223', N'Operador de central telefónica'); ")
        ' Recepcionista de hotel is 22 characters, and this value adds two trailing spaces. LEN
        ' returns 22, while DATALENGTH returns 24, since the value has no accented letters and
        ' each character takes one byte.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4224', N'Recepcionista de hotel  '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4225', N'Pessoal de informação administrativa'); ")
        ' Recepcionista starts this name and 4224 above. LIKE 'Recepcionista%' returns both rows,
        ' and an exact = search for 'Recepcionista de hotel' returns only 4224 despite its
        ' padding.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4226', N'Recepcionista, excepto de hotel '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4227', N'Entrevistador de inquéritos e de estudos de mercado'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4229', N'Outro pessoal de recepção e de informação a clientes '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4311', N'Operador de contabilidade e escrituração comercial'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4312', N'Operador dos serviços de estatística, financeiros e seguros'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4313', N'Operador de dados de processamento de pagamentos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4321', N'Empregados de aprovisionamento e armazém '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4322', N'Empregado de serviços de apoio à produção'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4323', N'Empregado de controlo de registo dos serviços de transporte'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4411', N'Empregado de biblioteca '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4412', N'Carteiro e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4413', N'Codificador, revisor de provas e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4414', N'Escrivão e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4415', N'Classificador arquivista '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4416', N'Empregado de serviço de pessoal'); ")
        ' This value ends in n.e. followed by a space. LIKE '%n.e.' still matches it, because SQL
        ' Server ignores trailing blanks in the value being matched. Only spaces written into the
        ' pattern itself are significant.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'4419', N'Outro pessoal de apoio de tipo administrativo, n.e. '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5111', N'Assistentes de viagem e comissários '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5112', N'Fiscal e cobrador de transportes públicos'); ")
        ' Guia intérprete is 15 characters, and the stored value is 17 because of two trailing
        ' spaces. LEN reports 15. Any display that pads or aligns names by stored length sees 17.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5113', N'Guia intérprete  '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5120', N'Cozinheiro '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5131', N'Empregado de mesa '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5132', N'Empregado de bar'); ")
        ' This 120th INSERT ends the third batch. 5141 and 5142 are adjacent codes in different
        ' batches. If the fourth call throws, 5141 stays in the table and 5142 is never inserted.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5141', N'Cabeleireiro e barbeiro') ")

        ' Third batch, codes 3513 to 5141. It crosses from the 3xxx into the 5xxx codes, so batch
        ' boundaries do not follow the first digit.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)
        ' Written without parentheses, this is the same parameterless constructor call as New
        ' StringBuilder() after the first batch. Both forms give an empty builder, so the fourth
        ' batch starts with no leftover text.
        strSql = New StringBuilder

        ' This is the 121st INSERT. By this point three batches of 40 have been sent, and this row
        ' opens the fourth.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5142', N'Esteticistas e trabalhadores similares '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5151', N'Encarregado de limpeza e de trabalhos domésticos em escritórios, hotéis e outros estabelecimentos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5152', N'Governante doméstico'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5153', N'Porteiro de edifícios'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5161', N'Astrólogos, adivinhadores e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5162', N'Pessoal de companhia e ajudantes de quarto'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5163', N'Agentes funerários e embalsamadores'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5164', N'Prestador de cuidados a animais '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5165', N'Instrutor de condução'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5169', N'Outros trabalhadores dos serviços pessoais, n.e.'); ")
        ' Vendedor em quiosque e em mercados is 34 characters, and the stored value is 36 because
        ' of two trailing spaces. LEN returns 34 for it.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5211', N'Vendedor em quiosque e em mercados  '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5212', N'Vendedor ambulante de produtos alimentares'); ")
        ' Three consecutive names end in the same (estabelecimento) suffix and differ only in
        ' their first word. A prefix search such as LIKE 'Vendedor%' returns 5223 together with
        ' rows from other codes, among them 5211, 5212, 5243, 5244 and 9520.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5221', N'Comerciante de loja (estabelecimento)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5222', N'Encarregado de loja (estabelecimento)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5223', N'Vendedor em loja (estabelecimento)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5230', N'Operadores de caixa e venda de bilhetes'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5241', N'Manequim e outros modelos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5242', N'Demonstrador'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5243', N'Vendedor ao domicílio '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5244', N'Vendedor de centros de contacto'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5245', N'Assistente de estação de serviço ao condutor '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5246', N'Assistente de venda de alimentos ao balcão'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5249', N'Outros trabalhadores relacionados com vendas, n.e. '); ")
        ' Auxiliar de also opens 3221 in the first batch and 5312 and 5321 below. A prefix search
        ' on the name brings these codes together even though they sit under different leading
        ' digits.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5311', N'Auxiliar de cuidados de crianças'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5312', N'Auxiliar de professor'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5321', N'Auxiliar de saúde'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5322', N'Ajudante familiar'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5329', N'Outros trabalhadores dos cuidados pessoais e similares nos serviços de saúde'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5411', N'Bombeiro'); ")
        ' This value has two spaces after PSP, inside the name. Comparisons with = ignore only
        ' trailing spaces. A search that writes the same text with a single space there finds no
        ' match.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5412', N'Agentes da PSP,  Polícia Marítima, Polícia Municipal, sargentos e guardas da GNR'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5413', N'Guarda dos serviços prisionais '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5414', N'Segurança (vigilante privado), porteiros e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'5419', N'Outro pessoal dos serviços de protecção e segurança '); ")
        ' Agricultor e trabalhador qualificado opens 6111 to 6114 here and 6130 in the next batch.
        ' LIKE 'Agricultor e trabalhador qualificado%' returns those five rows, including 6113,
        ' where a comma follows the last word of the prefix.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6111', N'Agricultor e trabalhador qualificado de cereais e outras culturas extensivas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6112', N'Agricultor e trabalhador qualificado de culturas de árvores e arbustos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6113', N'Agricultor e trabalhador qualificado, da horticultura, floricultura, de viveiros e jardins '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6114', N'Agricultor e trabalhador qualificado de culturas agrícolas mistas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6121', N'Produtores e trabalhadores qualificados na produção animal de carne e de leite '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6122', N'Avicultor e trabalhador qualificado da avicultura '); ")
        ' This 160th INSERT ends the fourth batch. 6123 here and 6129 at the start of the next
        ' batch share the prefix 612, so LIKE '612%' returns all four of 6121, 6122, 6123 and 6129
        ' only after both calls have run.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6123', N'Apicultor e sericicultor') ")

        ' Fourth batch, codes 5142 to 6123.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)
        ' After this assignment the previous builder is no longer referenced. Its text was passed
        ' to SQL.X as a separate string, so dropping the builder changes nothing already sent.
        strSql = New StringBuilder

        ' This is the 161st INSERT and the first of the fifth batch. This batch crosses from the
        ' 6xxx codes into the 7xxx codes.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6129', N'Outros produtores e trabalhadores qualificados da criação animal'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6130', N'Agricultor e trabalhador qualificado da agricultura e produção animal combinadas, orientados para o mercado '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6210', N'Trabalhadores qualificados da floresta e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6221', N'Aquicultores (aquacultores) e trabalhadores qualificados da aquicultura '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6222', N'Pescadores e trabalhadores qualificados da pesca em águas costeiras e interiores'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6223', N'Pescadores e trabalhadores qualificados da pesca do largo (alto mar)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6224', N'Caçador qualificado (inclui com armadilhas) orientado para o mercado'); ")
        ' 6310, 6320, 6330 and 6340 each end in 0, and each is the only row under its three-digit
        ' prefix. LIKE '63%' returns exactly these four.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6310', N'Agricultor de subsistência '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6320', N'Criador de animais de subsistência'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6330', N'Agricultor e criador de animais de produção combinada, de subsistência '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'6340', N'Pescador, caçador e colector, de subsistência'); ")
        ' The first 7xxx code appears in the middle of this batch. Nothing in the SQL text
        ' separates code groups, so group boundaries exist only in the codes themselves.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7111', N'Construtor de casas rudimentares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7112', N'Pedreiro, calceteiro e assentador de refractários '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7113', N'Trabalhadores da pedra, canteiros e similares '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7114', N'Trabalhadores de betão armado e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7115', N'Carpinteiros e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7119', N'Outros trabalhadores qualificados da construção das estruturas básicas e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7121', N'Colocador de telhados e de coberturas '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7122', N'Assentadores de revestimentos e ladrilhadores'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7123', N'Estucador'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7124', N'Trabalhador qualificado em isolamentos acústicos e térmicos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7125', N'Vidraceiro '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7126', N'Canalizador e montador de tubagens'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7127', N'Instalador de ar condicionado e de sistemas de refrigeração'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7131', N'Pintores de construções e trabalhadores similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7132', N'Pintores à pistola e envernizadores'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7133', N'Limpadores de fachadas e de outras estruturas de edifícios'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7211', N'Operador de fundição'); ")
        ' The hyphen in oxi-gás is an ordinary character inside the literal. Even a double hyphen
        ' inside quotes would not start a T-SQL comment. Only outside a literal does -- begin one.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7212', N'Soldadores e trabalhadores de corte a oxi-gás'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7213', N'Trabalhadores de chapas metálicas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7214', N'Preparador e montador de estruturas metálicas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7215', N'Armador e montador de cabos metálicos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7221', N'Forjadores, ferreiros, operadores de prensas de forjar, estampadores e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7222', N'Serralheiro de moldes, cunhos, cortantes e similares '); ")
        ' The hyphenated word is kept as one token in the name. A search for the separate word
        ' ferramentas still finds it through LIKE '%ferramentas%', because LIKE matches substrings
        ' without regard to word boundaries.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7223', N'Reguladores e operadores de máquinas-ferramentas para trabalhar metais'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7224', N'Rectificador de rodas, polidor e afiador de metais '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7231', N'Mecânico e reparador de veículos automóveis'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7232', N'Técnico de manutenção e reparação de motores de avião '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7233', N'Mecânico e reparador, de máquinas agrícolas e industriais '); ")
        ' This 200th INSERT closes the fifth batch. Five of the twelve calls, 40 statements each,
        ' have now been built.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7234', N'Reparador de bicicletas e similares') ")

        ' Fifth batch, codes 6129 to 7234.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)
        ' This reset is needed here as at every boundary. Without it, the sixth batch's text would
        ' begin with the 40 statements of the fifth, which would then be inserted a second time.
        strSql = New StringBuilder

        ' This is the 201st INSERT, opening the sixth batch. The batch later holds 7317, whose
        ' long run of spaces makes it the widest stored value around here.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7311', N'Trabalhador qualificado do fabrico e reparação de instrumentos de precisão'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7312', N'Trabalhador qualificado do fabrico e afinação de instrumentos musicais'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7313', N'Joalheiros, ourives e trabalhadores de diamantes industriais'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7314', N'Oleiros e similares '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7315', N'Sopradores, cortadores, polidores e acabadores, de vidro '); ")
        ' Hyphens join two words in pintores-decoradores. Like the commas in this name, they
        ' belong to the stored value and have no meaning to the INSERT syntax.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7316', N'Lapidadores, gravadores e pintores-decoradores, de vidro, cerâmica e outros materiais '); ")
        ' This name has a long run of spaces inside the quotes. They are stored as part of the
        ' value and count toward the 255-character limit of NomeProf, so the text plus its padding
        ' must stay within 255.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7317', N'Artesãos de artigos em madeira, cestaria e materiais similares                                                                                                                                                                                                 '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7318', N'Trabalhadores manuais de artigos têxteis, couro e materiais similares '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7319', N'Outros trabalhadores qualificados do fabrico de instrumentos de precisão, artesãos e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7321', N'Operador de pré-impressão'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7322', N'Serígrafo e outros operadores de impressão'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7323', N'Encadernadores e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7411', N'Electricista de construções e similares '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7412', N'Electromecânico, electricista e instalador de máquinas e equipamentos eléctricos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7413', N'Instalador e reparador de linhas eléctricas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7421', N'Mecânico e reparador de equipamentos electrónicos '); ")
        ' This value has a comma before de and two trailing spaces. The comma is kept inside the
        ' name, and LEN drops only the two spaces at the end.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7422', N'Instalador e reparador, de tecnologias de informação e comunicação  '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7511', N'Preparadores de carne, peixe e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7512', N'Padeiros, pasteleiros e confeiteiros'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7513', N'Trabalhador do fabrico de produtos lácteos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7514', N'Conserveiro de frutas, legumes e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7515', N'Provadores e classificadores, de alimentos e bebidas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7516', N'Preparador e transformador, de tabaco e seus produtos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7521', N'Trabalhadores do tratamento da madeira e cortiça'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7522', N'Marceneiros e similares '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7523', N'Operador de máquinas e de equipamentos para trabalhar madeira e cortiça'); ")
        ' Alfaiates, costureiros, peleiros e chapeleiros is 46 characters, and three trailing
        ' spaces make the stored value 49. LEN returns 46.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7531', N'Alfaiates, costureiros, peleiros e chapeleiros   '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7532', N'Riscador de moldes e cortadores, de tecido, couro e similares '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7533', N'Trabalhadores de costura, bordados e similares '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7534', N'Estofadores e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7535', N'Curtidores, preparadores e acabadores, de peles '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7536', N'Sapateiros e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7541', N'Mergulhador '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7542', N'Carregador de fogo e dinamitador '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7543', N'Calibrador e verificador de produtos (excepto alimentos e bebidas)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7544', N'Fumigador e outros controladores, de pragas e ervas daninhas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'7549', N'Trabalhador de outros ofícios, n.e.'); ")
        ' The first 8xxx code sits near the end of the sixth batch. The 81xx rows are split: 8111
        ' to 8113 are here, and 8114 opens the next batch.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8111', N'Mineiros e trabalhadores das pedreiras '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8112', N'Operadores de instalações de processamento de minérios e rochas'); ")
        ' This 240th INSERT ends the sixth batch. The 81xx codes continue in the seventh, so a
        ' search on the prefix 811 spans two calls.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8113', N'Perfurador de poços, sondador e similares') ")

        ' Sixth batch, codes 7311 to 8113.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)
        ' The seventh batch starts from this empty builder. Like the other resets, it comes only
        ' after the previous SQL.X call has received its text.
        strSql = New StringBuilder

        ' This is the 241st INSERT. 8113 and 8114, adjacent codes, are divided between the sixth
        ' and seventh batches.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8114', N'Operadores de máquinas para trabalhar cimento, pedra e outros minerais'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8121', N'Operadores de instalações de transformação de metais '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8122', N'Operador de máquinas de revestimento, metalização e acabamento de metais'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8131', N'Operadores de instalações e máquinas do fabrico de produtos químicos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8132', N'Operador de máquinas para o fabrico de produtos fotográficos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8141', N'Operador de máquinas para o fabrico de produtos de borracha'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8142', N'Operador de máquinas para o fabrico de produtos de matérias plásticas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8143', N'Operador de máquinas para o fabrico de produtos de papel'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8151', N'Operador de máquinas para preparar, fiar e bobinar, fibras têxteis '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8152', N'Operador de máquinas de tecer e tricotar '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8153', N'Operador de máquinas de costura'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8154', N'Operador de máquinas de branquear, tingir e limpar, tecidos e outros têxteis'); ")
        ' ê in pêlo is one more non-ASCII letter that goes through the VARCHAR conversion. LIKE
        ' '%com pêlo e couro%' finds this row and 8159, which repeats the phrase.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8155', N'Operador de máquinas para preparar peles com pêlo e couro'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8156', N'Operador de máquinas de fabrico de calçado e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8157', N'Operador de máquinas de lavandaria '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8159', N'Outros operadores de máquinas para o fabrico de produtos têxteis, de pele com pêlo e couro'); ")
        ' The two trailing spaces make the stored value two characters longer than LEN reports.
        ' 8160 is also one of the codes ending in 0.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8160', N'Operadores de máquinas do fabrico de produtos alimentares e similares  '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8171', N'Operador de instalações para o fabrico de pasta de papel e de papel '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8172', N'Operador de instalações para o trabalho da madeira e cortiça'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8181', N'Operadores de instalações do fabrico de vidro e produtos cerâmicos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8182', N'Operador de máquinas a vapor e caldeiras'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8183', N'Operador de máquinas de embalar, encher e rotular'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8189', N'Outros operadores de instalações fixas e de máquinas, n.e.'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8211', N'Montador de maquinaria mecânica'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8212', N'Montador de equipamentos eléctricos e electrónicos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8219', N'Outros trabalhadores da montagem '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8311', N'Maquinista de locomotivas'); ")
        ' Guarda-freios starts this name with a capital G, and 8331 has guarda-freios in lower
        ' case. Under a case-sensitive collation, LIKE '%Guarda-freios%' finds only this row.
        ' Under a case-insensitive one it finds both.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8312', N'Guarda-freios, agulheiro e agente de manobras de caminhos-de-ferro'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8321', N'Condutor de motociclos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8322', N'Motoristas de automóveis ligeiros, táxis e carrinhas '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8331', N'Motoristas de autocarros e guarda-freios de eléctricos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8332', N'Motorista de veículos pesados de mercadorias'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8341', N'Operador de máquinas agrícolas e florestais, móveis'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8342', N'Operador de máquinas de escavação, terraplenagem e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8343', N'Operador de gruas, guindastes e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8344', N'Operador de empilhadores '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'8350', N'Tripulação de convés de navios e similares '); ")
        ' The 9xxx codes begin here, three rows before the end of the seventh batch. 9111 and 9121
        ' are in this batch, and the remaining 9xxx rows are in the eighth.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9111', N'Trabalhador de limpeza em casas particulares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9112', N'Trabalhador de limpeza em escritórios, hotéis e outros estabelecimentos '); ")
        ' This 280th INSERT closes the seventh batch. 9121 here and 9122 at the start of the next
        ' are adjacent codes in separate calls.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9121', N'Lavadeiro e engomador de roupa') ")

        ' Seventh batch, codes 8114 to 9121.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)

        ' This reset starts the eighth batch. It is the batch that also carries 9998, 9999 and the
        ' first of the zero-prefixed codes.
        strSql = New StringBuilder

        ' This is the 281st INSERT and the first of the eighth batch.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9122', N'Lavador de veículos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9123', N'Lavador de janelas '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9129', N'Outro trabalhador de limpeza manual '); ")
        ' LIKE 'Trabalhador não qualificado%' matches this row and the singular forms that follow.
        ' 9216 is not matched, because its name starts with Trabalhadores, whose extra letters
        ' break the prefix.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9211', N'Trabalhador não qualificado da agricultura (exclui horticultura e floricultura)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9212', N'Trabalhador não qualificado da produção animal'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9213', N'Trabalhador não qualificado da agricultura e produção animal combinadas '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9214', N'Trabalhador não qualificado da floricultura e horticultura'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9215', N'Trabalhador não qualificado da floresta '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9216', N'Trabalhadores não qualificados, da pesca e aquicultura'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9311', N'Trabalhadores não qualificados das minas e pedreiras '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9312', N'Trabalhador não qualificado de engenharia civil '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9313', N'Trabalhador não qualificado da construção de edifícios '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9321', N'Embalador manual da indústria transformadora'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9329', N'Outros trabalhadores não qualificados da indústria transformador'); ")
        ' The à in this name is one more accented character converted to the column's code page.
        ' The phrase à mão ou ao pé is stored as written.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9331', N'Condutor de veículos accionados à mão ou ao pé'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9332', N'Condutor de veículos de tracção animal'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9333', N'Carregadores e descarregadores não qualificados de mercadorias'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9334', N'Repositor de produtos em prateleiras'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9411', N'Preparador de refeições rápidas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9412', N'Ajudante de cozinha'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9510', N'Prestador de serviços na rua'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9520', N'Vendedor ambulante (excepto de alimentos) '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9611', N'Trabalhador da recolha de resíduos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9612', N'Trabalhador da triagem de resíduos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9613', N'Cantoneiros de limpeza, empregados de lavabos e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9621', N'Estafetas, bagageiros e distribuidores '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9622', N'Trabalhadores polivalentes'); ")
        ' This is one of the longest names here, with several commas, and it is still well below
        ' 255 characters. Every comma sits inside the quotes, so the VALUES list still has exactly
        ' two items.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9623', N'Leitores de contadores e colectores de dinheiro, em máquinas de venda automática, parquímetros e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9624', N'Carregador de água e apanhador de lenha'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9629', N'Outras profissões elementares, n.e. '); ")
        ' By their names, 9998 and 9999 stand for an unknown profession and for no profession
        ' rather than an occupation. Being the highest codes, they fall inside any numeric range
        ' taken up to 9999.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9998', N'Profissão Desconhecida'); ")
        ' 9998 and 9999 sit in the middle of the eighth batch. They are stored only if the seven
        ' earlier calls returned without throwing, and a failure in any of those calls would leave
        ' these rows absent.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'9999', N'Sem Profissão'); ")
        ' Codes 0111 to 0313 start with a zero and are appended after 9999, so insertion order is
        ' not code order. They must stay text. As strings, '0111' and '111' are different codes,
        ' but converting CodProf to INT would map both to 111 and lose the leading zero.
        ' Zero-padded four-character strings sort the same way as their numbers, so ORDER BY
        ' CodProf gives 0111, 0112, ..., 0313, 1111, ..., 9999.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'0111', N'Oficiais da Marinha (NE)'); ")
        ' The marker (NE) is written in capitals without periods, while other rows use n.e. The
        ' two are different text, so a search for one does not return the other.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'0112', N'Oficiais do Exército (NE)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'0113', N'Oficiais da Força Aérea (NE)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'0211', N'Sargentos da Marinha (NE)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'0212', N'Sargentos do Exército (NE)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'0213', N'Sargentos da Força Aérea (NE)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'0311', N'Praças da Marinha (NE)'); ")
        ' The split into batches follows statement count, not code groups. 0312 closes this batch
        ' and 0313 opens the next, so related codes can end up in different calls.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'0312', N'Praças do Exército (NE)') ")

        ' Eighth batch: codes 9122 to 9999, then 0111 to 0312.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)
        ' This reset comes before the ninth batch, whose first row, 0313, completes the Praças
        ' group begun at 0311 and 0312.
        strSql = New StringBuilder

        ' This is the 321st INSERT. LIKE '03%' returns 0311, 0312 and this 0313 together only once
        ' both the eighth and ninth calls have run.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'0313', N'Praças da Força Aérea (NE)'); ")
        ' All the 1xxx codes, 1111 to 1439, sit inside this ninth batch. A query on the prefix 1
        ' depends only on this one call.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1111', N'Representantes do poder legislativo e de órgãos executivos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1112', N'Dirigente superior da Administração Pública'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1113', N'Chefe tradicional e chefe de aldeia'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1114', N'Dirigente de organizações de interesse especial '); ")
        ' This name has a comma before de empresas and a trailing space. Both are kept, and only
        ' the space is ignored by = comparisons.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1120', N'Director geral e gestor executivo, de empresas '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1211', N'Director financeiro'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1212', N'Director de recursos humanos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1213', N'Directores de estratégia e planeamento '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1219', N'Outros directores de serviços de negócios e de administração'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1221', N'Directores de vendas e marketing'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1222', N'Directores de publicidade e de relações públicas '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1223', N'Directores de investigação e desenvolvimento'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1311', N'Directores de produção na agricultura, produção animal e floresta'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1312', N'Directores de produção na pesca e aquicultura'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1321', N'Director das indústrias transformadoras'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1322', N'Director das indústrias extractivas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1323', N'Director das indústrias de construção e de engenharia civil'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1324', N'Directores de compras, transportes, armazenagem, distribuição e relacionados'); ")
        ' (TIC) also appears in 3511, 3512 and 2434. A search such as LIKE '%(TIC)%' brings those
        ' rows together regardless of their code groups or batches.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1330', N'Directores dos serviços das tecnologias da informação e comunicação (TIC)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1341', N'Director dos serviços de cuidados de crianças'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1342', N'Director dos serviços de saúde'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1343', N'Director dos serviços de cuidados a pessoas idosas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1344', N'Director dos serviços de apoio social '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1345', N'Director dos serviços de educação'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1346', N'Director de sucursais de bancos, serviços financeiros e de seguros'); ")
        ' At 139 characters this name is well within the 255 allowed by NomeProf. Under SQL
        ' Server's default connection settings, a name longer than 255 would make its INSERT fail
        ' with a truncation error rather than being cut short.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1349', N'Directores de outros serviços especializados e profissionais com funções de comando, direcção ou chefia, das forças e serviços de segurança'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1411', N'Director e gerente, de hotéis e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1412', N'Director e gerente de restauração (restaurantes e similares)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1420', N'Directores e gerentes, do comércio a retalho e por grosso'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1431', N'Director e gerente dos centros desportivos, recreativos e culturais'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'1439', N'Director e gerente de outros serviços, n.e. '); ")
        ' The 2xxx codes begin here and run through the tenth, eleventh and twelfth batches to
        ' 2659. They are the only group spread across four calls.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2111', N'Físicos e astrónomos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2112', N'Meteorologista'); ")
        ' Químico is 7 characters, and the stored value is 8 because of the trailing space. An =
        ' search for 'Químico' finds this row, while 2145, Engenheiro químico, needs a substring
        ' search.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2113', N'Químico '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2114', N'Geólogos, geofísicos e oceanógrafos '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2120', N'Matemáticos, actuários, estaticistas e demógrafos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2131', N'Biólogos, botânicos, zoólogos e especialistas relacionados'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2132', N'Engenheiros agrónomos, florestais e consultores das pescas '); ")
        ' This 360th INSERT closes the ninth batch. 2133 and 2141 fall on either side of the
        ' boundary.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2133', N'Especialista da protecção do ambiente') ")

        ' Ninth batch: codes 0313 to 2133, the first of the 1xxx and 2xxx codes.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)
        ' The tenth batch starts from this empty builder, after the ninth has already been passed
        ' to SQL.X as text.
        strSql = New StringBuilder

        ' This is the 361st INSERT and the first of the tenth batch, made entirely of 2xxx codes.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2141', N'Engenheiro industrial e de produção'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2142', N'Engenheiros civis'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2143', N'Engenheiro do ambiente'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2144', N'Engenheiro mecânico'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2145', N'Engenheiro químico '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2146', N'Engenheiros de minas, metalurgia e relacionados'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2149', N'Outros especialistas em engenharia (excepto electrotecnologia) '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2151', N'Engenheiro electrotécnico'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2152', N'Engenheiro electrónico'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2153', N'Engenheiro de telecomunicações'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2161', N'Arquitecto de edifícios'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2162', N'Arquitecto paisagista '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2163', N'Designers de produto, têxteis, moda e de interiores '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2164', N'Urbanista de cidade e tráfego'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2165', N'Cartógrafo, agrimensor, topógrafo e similares'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2166', N'Designer, gráfico ou de comunicação e multimédia'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2211', N'Médicos generalistas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2212', N'Médicos especializados'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2221', N'Enfermeiros e enfermeiros especialistas (excepto em saúde materna e obstétrica)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2222', N'Enfermeiro especialista em saúde materna e obstétrica'); ")
        ' 2230, 2240 and 2250 end in 0, each alone under its three-digit prefix, like 3230 and
        ' 3240 earlier.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2230', N'Especialista em medicina tradicional e alternativa'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2240', N'Profissional paramédico'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2250', N'Veterinário '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2261', N'Médicos dentistas e estomatologistas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2262', N'Farmacêutico '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2263', N'Especialista em higiene e saúde, ambiental e laboral'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2264', N'Fisioterapeuta '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2265', N'Dietista e nutricionista '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2266', N'Audiologistas e terapeutas da fala'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2267', N'Optometrista e óptico oftálmico'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2269', N'Outros profissionais da saúde, n.e. '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2310', N'Professor dos ensinos universitário e superior'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2320', N'Professor dos ensinos, tecnológico, artístico e profissional'); ")
        ' The º signs are non-ASCII characters too. They go through the same VARCHAR conversion as
        ' accented letters.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2330', N'Professor dos ensinos básico (2º e 3º ciclos) e secundário'); ")
        ' The º in 1º goes through the same conversion as the one in 2330 above. This name also
        ' ends in a space after the closing parenthesis.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2341', N'Professor do ensino básico (1º ciclo) '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2342', N'Educador de infância '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2351', N'Especialista em métodos de ensino '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2352', N'Professor do ensino especial'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2353', N'Outros professores de línguas '); ")
        ' This 400th INSERT closes the tenth batch. Only 44 rows remain, 40 in the eleventh batch
        ' and 4 in the twelfth.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2354', N'Outros professores de música') ")

        ' Tenth batch, codes 2141 to 2354.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)
        ' This reset is followed by the eleventh batch, which holds the source's blank lines
        ' between fragments.
        strSql = New StringBuilder

        ' This is the 401st INSERT. 2354 and 2355 are adjacent codes split between the tenth and
        ' eleventh batches.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2355', N'Outros professores de arte '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2356', N'Formador em tecnologias de informação'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2359', N'Outros especialistas do ensino, n.e. '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2411', N'Contabilista, auditor, revisor oficial de contas e similares '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2412', N'Consultor financeiro e de investimentos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2413', N'Analista financeiro '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2421', N'Analista em gestão e organização '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2422', N'Especialista em políticas da administração'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2423', N'Especialista em recursos humanos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2424', N'Especialista em formação e desenvolvimento de recursos humanos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2431', N'Especialista em publicidade e marketing '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2432', N'Especialista em relações públicas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2433', N'Especialistas em vendas de material técnico e médico (excepto TIC)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2434', N'Especialista em vendas de tecnologias de informação e comunicação (TIC)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2511', N'Analista de sistemas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2512', N'Programador de software'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2513', N'Programador Web e de multimédia '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2514', N'Programador de aplicações'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2519', N'Outros analistas e programadores, de software e aplicações'); ")

        ' The blank lines around this fragment have no effect on the SQL text, because only Append
        ' adds to the builder. The batch still holds 40 statements.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2521', N'Administrador e especialista de concepção de base de dados '); ")

        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2522', N'Administrador de sistemas '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2523', N'Especialista de redes informáticas'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2529', N'Outros especialistas em base de dados e redes'); ")
        ' Advogados e solicitadores is 25 characters, and two trailing spaces make the stored
        ' value 27. LEN returns 25.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2611', N'Advogados e solicitadores  '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2612', N'Magistrado (Judicial e do Ministério Público)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2619', N'Outros especialistas em assuntos jurídicos'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2621', N'Arquivistas e curadores de museus'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2622', N'Bibliotecários e outros especialistas de informação relacionados'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2631', N'Economista '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2632', N'Sociólogos, antropólogos e especialistas relacionados'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2633', N'Filósofos, historiadores e especialistas de ciências políticas '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2634', N'Psicólogo '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2635', N'Especialista do trabalho social '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2636', N'Ministro de culto '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2641', N'Autor e escritor '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2642', N'Jornalista '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2643', N'Filólogos, tradutores, intérpretes e outros linguistas '); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2651', N'Artistas de artes visuais (plásticas)'); ")
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2652', N'Compositores, músicos e cantores '); ")
        ' This 440th INSERT ends the eleventh batch. 2653 here and 2654 in the last batch share
        ' the prefix 265.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2653', N'Bailarinos e coreógrafos') ")

        ' Eleventh batch, codes 2355 to 2653, including the rows around the blank lines above.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)
        ' This last reset leaves an empty builder for the final batch, so its four statements are
        ' sent without any earlier text.
        strSql = New StringBuilder

        ' The final batch holds only the 4 remaining codes, 2654 to 2659. A new row can go here or
        ' into any earlier batch, as long as it is appended before that batch's call.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2654', N'Realizadores, encenadores, produtores e directores relacionados, de cinema, teatro, televisão e rádio'); ")
        ' Actor is 5 characters, with no trailing space, so LEN and the stored length agree. This
        ' is the 442nd INSERT.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2655', N'Actor'); ")
        ' The commas in this name are part of the value. This is the 443rd INSERT.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2656', N'Locutor e apresentador, de rádio, de televisão e de outros meios de comunicação'); ")
        ' This 444th INSERT is the last row appended. Like the other closing fragments, it has no
        ' semicolon, and the final SQL.X call sends it with 2654 to 2656.
        strSql.Append("INSERT INTO [dbo].[Tmp_Profissoes] ([CodProf], [NomeProf]) VALUES (N'2659', N'Outros artistas e intérpretes criativos das artes do espectáculo') ")

        ' After this last call, the twelve batches have passed 444 INSERT statements in total. As
        ' a Sub, the method reports no count or result to its caller.
        SQL.X(BdItem.MISI, strSql.ToString, SQL.EmptyParam)

    End Sub

End Class
End Namespace
