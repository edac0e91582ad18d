Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Model

Namespace LorroTix
  ''' <summary>
  ''' This is an update step for BdItem.MISI. It only adds reference rows: each statement inserts
  ''' one school when its code is absent and never updates or deletes anything. Running it again on
  ''' a database that already holds these codes changes nothing.
  ''' </summary>
  Class Misi_2021008
    Inherits MisiHelper
    Implements IUpdateBD
    ''' <summary>
    ''' Keep this value matching the BdItem.MISI argument that ChildRun passes with the batch, so
    ''' the database the step reports is the one it writes to.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
      Get
        ' Nothing is stored in the class for this property. Each read evaluates BdItem.MISI
        ' directly, and ChildRun passes the same member to SQL.X, which is the pairing the doc
        ' comment above asks a maintainer to keep.
        Return BdItem.MISI
      End Get
    End Property
    ''' <summary>
    ''' Overrides means MisiHelper declares Version as overridable, so code that holds this object
    ''' as a MisiHelper still gets this class's string. The result is a plain literal with no
    ''' formatting step, so any comparison against it sees exactly the characters written below, the
    ''' dot included.
    ''' </summary>
    Public Overrides Function Version() As String
      ' "2021.008" carries the same number as the class name, Misi_2021008. Keep the two matching
      ' when copying this class for a later step.
      Return "2021.008"
    End Function

    ''' <summary>
    ''' This implements IUpdateBD.CreatedOn as a read-only property with no setter, so code working
    ''' through the interface can read the value but not change it. The Date is built from year,
    ''' month, day, hour, minute and second with no Kind argument, so it carries
    ''' DateTimeKind.Unspecified and no time zone.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        ' This returns a fixed constant rather than reading the clock, so every call and every run
        ' of the step gives the same value.
        Return New Date(2021, 09, 30, 15, 00, 00)
      End Get
    End Property

    ''' <summary>
    ''' This is the entry point required by IUpdateBD. It passes pkEscola on to MotherRun from
    ''' MisiHelper and does nothing else.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
      ' ChildRun also takes pkEscola, but its body never reads it, so the batch it sends is the
      ' same for any value passed here. Nothing in this class calls ChildRun directly, so this
      ' call to the inherited MotherRun is the only way onward from Run.
      Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Builds guarded inserts for EscolasPrivado_MISI and then for Escolas_MISI, and passes them
    ''' all to SQL.X as one string against BdItem.MISI.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

      ' Each entry is one complete T-SQL statement with no trailing semicolon, because the join
      ' adds the separator. The IF has no BEGIN...END, so it governs only the single insert that
      ' follows it. Adding a second statement to an entry would leave that second statement
      ' outside the guard.
      Dim List As List(Of String)

      ' Every entry becomes one piece of a single batch, joined with "; " when the batch is built.
      ' With 238 EscolasPrivado_MISI entries and 5 Escolas_MISI entries, the batch holds 243
      ' statements and 242 separators. Nothing goes in as a parameter (SQL.EmptyParam), so each
      ' value must already be a valid quoted SQL literal inside its own string.
      List = New List(Of String)()

      '*********************************************
      '* EscolasPrivado_MISI
      '*********************************************

      '--> NOVAS
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0101791') insert into EscolasPrivado_MISI (codigo, designacao) values ('0101791', 'Conservatório de Música de Águeda')")
      ' The guards test codigo only and never look at designacao. A code already in the table
      ' keeps whatever name it has, and editing a name in this list has no effect on existing
      ' rows. Two entries with different codes and the same name are both inserted.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0102844') insert into EscolasPrivado_MISI (codigo, designacao) values ('0102844', 'Conservatório de Música da Jobra')")
      ' The guard and the values clause carry the same seven-character literal, leading zero
      ' included, as in '0104976'. If the two ever differ, the guard checks one code while the
      ' insert writes another, so a rerun inserts the row again.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0104976') insert into EscolasPrivado_MISI (codigo, designacao) values ('0104976', 'Academia de Música de Arouca')")
      ' The entries run in ascending code order, and each checks only its own code, so order does
      ' not change the result unless a code appears twice. In that case the first entry inserts
      ' its row, the later guard finds it and skips, and the first name is the one stored.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0106849') insert into EscolasPrivado_MISI (codigo, designacao) values ('0106849', 'Academia de Música de Castelo de Paiva')")
      ' Each List.Add call appends one statement string to the end of List, so the statements run
      ' in the order the Add calls appear. SQL.X receives them as a single text. SQL Server
      ' compiles a whole batch before running any of it, so a syntax error in this entry or any
      ' other stops every statement, not just the one that contains it.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0107570') insert into EscolasPrivado_MISI (codigo, designacao) values ('0107570', 'Academia de Música de Espinho')")
      ' Names sit inside single quotes in the SQL text. None in this list contains an apostrophe.
      ' One that did would have to be written twice ('') to stay part of the value. Otherwise it
      ' ends the literal, and the batch fails to parse.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0109058') insert into EscolasPrivado_MISI (codigo, designacao) values ('0109058', 'Academia de Música de Paços de Brandão')")
      ' The code is compared as the quoted literal '0109184', not as the number 109184. If codigo
      ' is a character column, a stored '109184' without the leading zero would not match. The
      ' guard would then pass, and a second row would be written for what reads as the same code.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0109184') insert into EscolasPrivado_MISI (codigo, designacao) values ('0109184', 'Academia de Música de Santa Maria')")
      ' Codes 0109184 and 0109429 share their first four characters but are different
      ' seven-character strings. Each guard uses a plain equality test with no prefix or LIKE
      ' matching, so neither row affects the other's check.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0109429') insert into EscolasPrivado_MISI (codigo, designacao) values ('0109429', 'Conservatório de Música Terras de Santa Maria')")
      ' The literal has no N prefix, so SQL Server first reads it as varchar in the database's
      ' default code page and only then stores it. Accented letters such as é come through
      ' unchanged only if that code page holds them. An nvarchar column does not change how the
      ' literal itself was read.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0113521') insert into EscolasPrivado_MISI (codigo, designacao) values ('0113521', 'Academia de Música de Oliveira de Azeméis')")
      ' When a row with this code already exists, EXISTS is true and the insert is skipped without
      ' any error or message. The batch then moves on to the next statement, so a school that is
      ' already present costs one lookup and nothing more.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0113732') insert into EscolasPrivado_MISI (codigo, designacao) values ('0113732', 'Conservatório de Dança do Norte')")
      ' SELECT * inside EXISTS only asks whether any row matches the WHERE clause. No column
      ' values are returned, and the star does not make the check compare designacao or any other
      ' column.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0114345') insert into EscolasPrivado_MISI (codigo, designacao) values ('0114345', 'Escola de Artes da Bairrada')")
      ' The insert names only codigo and designacao, so every other column of EscolasPrivado_MISI
      ' gets its default, an identity value or null. If the table ever had a required column with
      ' no default, each insert in this section would fail, while guards for codes already present
      ' would still skip quietly.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0115943') insert into EscolasPrivado_MISI (codigo, designacao) values ('0115943', 'Academia de Música do Orfeão de Ovar')")
      ' The period after S is plain text inside the literal. Only the closing single quote ends
      ' the value, so abbreviations with dots are stored exactly as typed.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0116583') insert into EscolasPrivado_MISI (codigo, designacao) values ('0116583', 'Academia de Música de S. João da Madeira')")
      ' The comma in 'Vale de Cambra, CRL' is inside the quoted literal, so it stays part of
      ' designacao and does not start a new value.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0119231') insert into EscolasPrivado_MISI (codigo, designacao) values ('0119231', 'Academia de Música de Vale de Cambra, CRL')")
      ' The list is ordered by code as text. Every code in this section has seven characters, so
      ' text order and numeric order agree: '0119231' comes before '0203744' both ways. A
      ' six-character code would break that agreement, because '119231' sorts after '0203744' as
      ' text but before it as a number.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0203744') insert into EscolasPrivado_MISI (codigo, designacao) values ('0203744', 'Escola Profissional de Alvito')")
      ' A new private school needs one more List.Add in exactly this shape. The literal in the
      ' WHERE clause and the first literal in values must be the same code, the name goes in the
      ' second literal, and the statement has no trailing semicolon, because String.Join adds the
      ' separator.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0205268') insert into EscolasPrivado_MISI (codigo, designacao) values ('0205268', 'Conservatório Regional do Baixo Alentejo')")
      ' This designacao also appears under 1312788, 1504696 and 1510293. Uniqueness is by codigo
      ' alone, so all four are inserted as separate rows with identical names.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0205651') insert into EscolasPrivado_MISI (codigo, designacao) values ('0205651', 'Escola Profissional Bento de Jesus Caraça (Deleg.)')")
      ' Each guard reads EscolasPrivado_MISI at the moment its own statement runs. It therefore
      ' also sees rows inserted by earlier statements in this same batch, not only the rows that
      ' existed before the batch started.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0211532') insert into EscolasPrivado_MISI (codigo, designacao) values ('0211532', 'Escola Profissional de Odemira')")
      ' Names are data only. Nothing in this method splits, trims or checks them, and no guard
      ' compares them, so a typo in a name goes into the table as written and stays there on every
      ' later run.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0302280') insert into EscolasPrivado_MISI (codigo, designacao) values ('0302280', 'Academia de Música de Viatodos')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0302706') insert into EscolasPrivado_MISI (codigo, designacao) values ('0302706', 'Conservatório de Música de Barcelos')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0303264') insert into EscolasPrivado_MISI (codigo, designacao) values ('0303264', 'Colégio João Paulo II')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0303875') insert into EscolasPrivado_MISI (codigo, designacao) values ('0303875', 'Conservatório Bomfim')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0304760') insert into EscolasPrivado_MISI (codigo, designacao) values ('0304760', 'Academia de Música Cabeceiras de Basto')")
      ' 0304760 and 0305262 end in the same place name, and one reads like a longer form of the
      ' other. Because only codigo is tested, both rows are inserted, and neither name affects
      ' whether the other goes in.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0305262') insert into EscolasPrivado_MISI (codigo, designacao) values ('0305262', 'Academia de Música de Basto')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0306598') insert into EscolasPrivado_MISI (codigo, designacao) values ('0306598', 'Escola de Música de Esposende')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0307713') insert into EscolasPrivado_MISI (codigo, designacao) values ('0307713', 'Academia de Música de José Atalaya')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0308741') insert into EscolasPrivado_MISI (codigo, designacao) values ('0308741', 'Conservatório de Guimarães')")
      ' Single hyphens between words, as in ' - Conservatório', are ordinary characters. Even a
      ' double hyphen would be text here, because a -- comment starts only outside a quoted
      ' literal.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0312539') insert into EscolasPrivado_MISI (codigo, designacao) values ('0312539', 'ARTEDUCA - Conservatório de Música de Vila Nova de Famalicão')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0312846') insert into EscolasPrivado_MISI (codigo, designacao) values ('0312846', 'Centro de Cultura Musical das Caldas da Saúde - Pólo Fundação Castro Alves')")
      ' '0312918' and '1312918' (Pallco, further down) differ only in the first character. Each
      ' guard compares the full literal, so the two are separate codes and both rows are inserted.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0312918') insert into EscolasPrivado_MISI (codigo, designacao) values ('0312918', 'Centro de Cultura Musical das Caldas da Saúde - Pólo Famalicão')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0313028') insert into EscolasPrivado_MISI (codigo, designacao) values ('0313028', 'Escola de Música de Vila Verde')")
      ' This guard runs on its own code. Any name that shares words with an earlier entry plays no
      ' part in whether this row is written.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0314439') insert into EscolasPrivado_MISI (codigo, designacao) values ('0314439', 'Academia de Música da Sociedade Filarmónica Vizelense')")
      ' Case and spacing after the hyphen are kept exactly. Nothing rewrites ' - Centro Cultural'
      ' into another form, so a later lookup by name has to match this exact text, subject to the
      ' column's collation.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0402290') insert into EscolasPrivado_MISI (codigo, designacao) values ('0402290', 'Conservatório de Música de Bragança - Centro Cultural')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0501008') insert into EscolasPrivado_MISI (codigo, designacao) values ('0501008', 'Escola de Música do Centro de Cultura Pedro Álvares Cabral')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0502415') insert into EscolasPrivado_MISI (codigo, designacao) values ('0502415', 'Conservatório Regional de Castelo Branco')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0503760') insert into EscolasPrivado_MISI (codigo, designacao) values ('0503760', 'Conservatório Regional de Música da Covilhã')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0504017') insert into EscolasPrivado_MISI (codigo, designacao) values ('0504017', 'Academia de Música e Dança do Fundão')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0602263') insert into EscolasPrivado_MISI (codigo, designacao) values ('0602263', 'Academia de Música de Cantanhede')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0603341') insert into EscolasPrivado_MISI (codigo, designacao) values ('0603341', 'Colégio Bissaya Barreto')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0603409') insert into EscolasPrivado_MISI (codigo, designacao) values ('0603409', 'Escola de Música São Teotónio')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0603721') insert into EscolasPrivado_MISI (codigo, designacao) values ('0603721', 'Conservatório Regional de Coimbra')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0605766') insert into EscolasPrivado_MISI (codigo, designacao) values ('0605766', 'Conservatório de Música David de Sousa')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0613419') insert into EscolasPrivado_MISI (codigo, designacao) values ('0613419', 'Escola de Artes de Penacova')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0705878') insert into EscolasPrivado_MISI (codigo, designacao) values ('0705878', 'Conservatório Regional de Évora - Eborae Musica')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0711331') insert into EscolasPrivado_MISI (codigo, designacao) values ('0711331', 'Conservatório Regional do Alto Alentejo')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0801686') insert into EscolasPrivado_MISI (codigo, designacao) values ('0801686', 'Conservatório de Albufeira')")
      ' Several entries in this stretch share words such as Conservatório Regional, but each guard
      ' still matches the full seven-character code only, so no prefix of a name or code groups
      ' them.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0805296') insert into EscolasPrivado_MISI (codigo, designacao) values ('0805296', 'Conservatório Regional do Algarve')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0805831') insert into EscolasPrivado_MISI (codigo, designacao) values ('0805831', 'Escola Profissional D. Francisco Gomes de Avelar')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0806024') insert into EscolasPrivado_MISI (codigo, designacao) values ('0806024', 'Conservatório de Artes de Lagoa')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0807375') insert into EscolasPrivado_MISI (codigo, designacao) values ('0807375', 'Academia de Música de Lagos')")
      ' 0807375 and 0807746 end in the same town name. Nothing compares names, so both rows go in,
      ' each under its own code.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0807746') insert into EscolasPrivado_MISI (codigo, designacao) values ('0807746', 'Conservatório de Música e Artes de Lagos')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0810819') insert into EscolasPrivado_MISI (codigo, designacao) values ('0810819', 'Conservatório de Música de Olhão')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0811105') insert into EscolasPrivado_MISI (codigo, designacao) values ('0811105', 'Academia de Música de Portimão')")
      ' 0811105 and 0811142 also share a town name at the point where the code numbering runs
      ' together. They are still two unrelated equality checks, and either row can exist without
      ' the other.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0811142') insert into EscolasPrivado_MISI (codigo, designacao) values ('0811142', 'Conservatório de Música de Portimão Joly Braga Santos')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0814696') insert into EscolasPrivado_MISI (codigo, designacao) values ('0814696', 'Academia de Música de Tavira')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0816704') insert into EscolasPrivado_MISI (codigo, designacao) values ('0816704', 'Conservatório Regional de Vila Real de Santo António')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0907638') insert into EscolasPrivado_MISI (codigo, designacao) values ('0907638', 'Conservatório de Música de São José da Guarda')")
      ' The parentheses are inside the quotes, so they are plain characters and not SQL grouping.
      ' The bracketed part is stored with its brackets and the dash before them.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='0912310') insert into EscolasPrivado_MISI (codigo, designacao) values ('0912310', 'Conservatório de Música de Seia - (Collegium Musicum)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1001401') insert into EscolasPrivado_MISI (codigo, designacao) values ('1001401', 'Academia de Música de Alcobaça')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1006282') insert into EscolasPrivado_MISI (codigo, designacao) values ('1006282', 'Conservatório de Caldas da Rainha - Lugar da Música')")
      ' 1006282 and 1006943 both carry the same town name. Each statement checks only its own
      ' code, so each row is written or skipped on its own.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1006867') insert into EscolasPrivado_MISI (codigo, designacao) values ('1006867', 'Escola Técnica Empresarial do Oeste')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1006943') insert into EscolasPrivado_MISI (codigo, designacao) values ('1006943', 'Escola Vocacional de Dança das Caldas da Rainha')")
      ' Letter case is kept as written, so the capitals at the end of this name are stored in
      ' capitals. Whether a later name search ignores case depends on the column's collation, not
      ' on this insert.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1009156') insert into EscolasPrivado_MISI (codigo, designacao) values ('1009156', 'Escola de Artes SAMP')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1009214') insert into EscolasPrivado_MISI (codigo, designacao) values ('1009214', 'Escola de Música do Orfeão de Leiria')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1009375') insert into EscolasPrivado_MISI (codigo, designacao) values ('1009375', 'Conservatório de Música da Caranguejeira')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1010745') insert into EscolasPrivado_MISI (codigo, designacao) values ('1010745', 'Escola de Artes e Movimento')")
      ' A guard that finds this code skips only its own insert. The rest of the batch goes on, so
      ' adding or removing one school in the table before a run changes only that one statement's
      ' result.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1011251') insert into EscolasPrivado_MISI (codigo, designacao) values ('1011251', 'Escola Profissional da Nazaré')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1012825') insert into EscolasPrivado_MISI (codigo, designacao) values ('1012825', 'Academia de Música de Óbidos')")
      ' This name is the name of 1416317 plus a ' - Pólo' suffix. The two are different texts
      ' under different codes, and both rows are inserted.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1101593') insert into EscolasPrivado_MISI (codigo, designacao) values ('1101593', 'Escola Técnica Profissional do Ribatejo - Pólo de Alenquer')")
      ' The brackets enclose a whole phrase with spaces, yet everything from the opening quote to
      ' the closing one is still one literal. The values list therefore still supplies exactly two
      ' values.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1102394') insert into EscolasPrivado_MISI (codigo, designacao) values ('1102394', 'Escola Profissional Gustave Eiffel (Delegação de Arruda dos Vinhos)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1105005') insert into EscolasPrivado_MISI (codigo, designacao) values ('1105005', 'Colégio Marista de Carcavelos')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1105116') insert into EscolasPrivado_MISI (codigo, designacao) values ('1105116', 'Colégio Amor de Deus')")
      ' Codes in the 1105 range sit close together but are compared as whole strings. A
      ' neighbouring code already in the table has no effect on this guard.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1105159') insert into EscolasPrivado_MISI (codigo, designacao) values ('1105159', 'Externato de Nossa Senhora do Rosário')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1105262') insert into EscolasPrivado_MISI (codigo, designacao) values ('1105262', 'Conservatório de Música de Brivoza')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1105291') insert into EscolasPrivado_MISI (codigo, designacao) values ('1105291', 'Externato de Dona Luísa Sigea')")
      ' In a Visual Basic literal, "" stands for one double quote, and the SQL text keeps it
      ' inside the single-quoted value. The stored designacao is therefore Colégio "Quinta do
      ' Lago", quotes included.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1105549') insert into EscolasPrivado_MISI (codigo, designacao) values ('1105549', 'Colégio ""Quinta do Lago""')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1105647') insert into EscolasPrivado_MISI (codigo, designacao) values ('1105647', 'Escola Profissional de Teatro de Brivoza')")
      ' This entry and 1110405 share the Val do Rio name with different suffixes. Each is inserted
      ' on its own code.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1105888') insert into EscolasPrivado_MISI (codigo, designacao) values ('1105888', 'Escola Profissional Val do Rio (Pólo Brivoza)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1105904') insert into EscolasPrivado_MISI (codigo, designacao) values ('1105904', 'Escola de Dança Ana Mangericão')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106020') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106020', 'Externato Mãe de Deus')")
      ' Acronyms followed by ' - ' and a long form turn up in several names in this list. They are
      ' plain text, and this row's guard is still only the seven-character code '1106091'.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106091') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106091', 'INETESE - Instituto para o Ensino e Formação')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106096') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106096', 'Escola Profissional de Tecnologia Digital')")
      ' These brackets are inside the quoted name and are stored in designacao. The brackets of
      ' the values clause lie outside the quotes and belong to the SQL syntax.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106128') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106128', 'Escola Profissional de Imagem (ETIC)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106136') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106136', 'Colégio Saint Daniel Brottier')")
      ' The doubled quote works the same way here, so the stored name is Externato "João XXIII".
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106161') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106161', 'Externato ""João XXIII""')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106239') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106239', 'Escola Profissional Agostinho Roseta - Lisboa')")
      ' Several Gustave Eiffel entries differ only in the text in brackets. The guard ignores
      ' names, so their codes alone keep them apart.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106270') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106270', 'Escola Profissional Gustave Eiffel (Delegação)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106288') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106288', 'Colégio Manuel Bernardes')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106296') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106296', 'Academia Musical dos Amigos das Crianças')")
      ' Many codes in this stretch begin with 1106 and differ only in the last digits. Because the
      ' WHERE clause is an exact equality on the full literal, 1106323 matches only a row whose
      ' codigo is that exact value.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106323') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106323', 'Instituto para o Desenvolvimento Social')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106364') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106364', 'Centro Helen Keller')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106423') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106423', 'Escola Profissional Artes e Ofícios do Espectáculo')")
      ' However long a name runs, the statement keeps the same shape: one guard on codigo, then
      ' one insert with two literals. Changing that shape for one entry would make it unlike the
      ' rest and harder to check by eye.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106425') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106425', 'Escola do Grémio de Instrução Liberal de Campo de Ourique')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106439') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106439', 'Escola Profissional Almirante Reis')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106456') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106456', 'Escola Profissional CEFAD')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106491') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106491', 'EPET - Escola Profissional de Estudos Técnicos')")
      ' The database decides what this insert does beyond the guard. Any trigger, constraint or
      ' default on EscolasPrivado_MISI applies to this row as it does to the rest.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106536') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106536', 'Instituto Militar dos Pupilos do Exército')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106549') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106549', 'Escola Profissional de Comércio de Lisboa')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106564') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106564', 'Escola Técnica Psicossocial de Lisboa')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106570') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106570', 'Academia de Música de Santa Cecília')")
      ' '1106587' and '1106588' are consecutive codes for unrelated rows. Each has its own guard,
      ' so one existing row does not affect the other.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106587') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106587', 'Escola Profissional de Agentes de Serviço e Apoio Social Fund. Monsenhor Alves Brás')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106588') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106588', 'Colégio As Descobertas')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106592') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106592', 'Escola Profissional de Pedagogia Social')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106632') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106632', 'Acordarte Restelo - Academia de Música de Lisboa')")
      ' Only the '(Deleg.)' suffix here matches the suffix on 0205651 and the entries that share
      ' its name. The base text differs, and the guard ignores names anyway.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106649') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106649', 'Escola Profissional Profitecla (Deleg.)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106672') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106672', 'Colégio Moderno')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106683') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106683', 'Escola Profissional de Comunicação e Imagem')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106691') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106691', 'Escola Profissional de Hotelaria e Turismo de Lisboa')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106712') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106712', 'Externato Marista de Lisboa')")
      ' 1106768 and 1106769 are neighbours in both code and list position. Each still carries its
      ' own complete guard and insert.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106768') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106768', 'Escola Profissional Magestil')")
      ' '1106768' and '1106769' are adjacent codes with separate guards, so either can be inserted
      ' while the other already exists.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106769') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106769', 'Externato da Luz')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106771') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106771', 'Academia de Amadores de Música')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106811') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106811', 'Instituto de Música Vitorino Matono')")
      ' This designacao is the base of the four '(Deleg.)' entries 0205651, 1312788, 1504696 and
      ' 1510293 without the suffix, so as text it matches none of them. All five rows are inserted
      ' under their own codes.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106892') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106892', 'Escola Profissional Bento de Jesus Caraça')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106902') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106902', 'Escola Profissional de Artes, Tecnologia e Desporto')")
      ' 1106934 and 1503858 begin with the same acronym, but their long forms differ ('e' against
      ' 'para o'), and 1503858 also has a pole suffix. They are two codes and two rows.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106934') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106934', 'IEDP - Instituto de Educação e Desenvolvimento Profissional')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1106990') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106990', 'Instituto de Educação Técnica - INETE')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1107657') insert into EscolasPrivado_MISI (codigo, designacao) values ('1107657', 'Conservatório de Música D. Dinis')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1107758') insert into EscolasPrivado_MISI (codigo, designacao) values ('1107758', 'Conservatório de Artes de Loures')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1107786') insert into EscolasPrivado_MISI (codigo, designacao) values ('1107786', 'Instituto Profissional de Transportes')")
      ' The three Mafra entries (1109225, 1109733, 1109791) have distinct codes, so all three are
      ' inserted.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1109225') insert into EscolasPrivado_MISI (codigo, designacao) values ('1109225', 'Escola Técnica e Profissional de Mafra - Pólo de Santo André')")
      ' 1109297 sits between 1109225 and 1109733 because the list follows code order, not name
      ' order. Moving it elsewhere in the list would not change what any run inserts.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1109297') insert into EscolasPrivado_MISI (codigo, designacao) values ('1109297', 'Conservatório de Música de Mafra')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1109733') insert into EscolasPrivado_MISI (codigo, designacao) values ('1109733', 'Escola Técnica e Profissional de Mafra - Pólo de Lagoa')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1109791') insert into EscolasPrivado_MISI (codigo, designacao) values ('1109791', 'Escola Técnica e Profissional de Mafra')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1110405') insert into EscolasPrivado_MISI (codigo, designacao) values ('1110405', 'Escola Profissional Val do Rio')")
      ' ' - Sede' here, '(Sede)' on 1115285 and '- Sede' on 1504025 are three different ways of
      ' writing the same kind of suffix. Each is stored as written, and nothing in this method
      ' makes them consistent.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1110958') insert into EscolasPrivado_MISI (codigo, designacao) values ('1110958', 'Escola de Música Nossa Senhora do Cabo - Sede')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1110991') insert into EscolasPrivado_MISI (codigo, designacao) values ('1110991', 'AEMAR - Instituto de Tecnologias Náuticas')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1111178') insert into EscolasPrivado_MISI (codigo, designacao) values ('1111178', 'Escola Profissional de Recuperação do Património de Sintra')")
      ' 1102394, 1106270, 1111230, 1115285, 1115851 and 1410741 share one base name with different
      ' suffixes or none. Six distinct codes mean six separate guards and up to six rows.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1111230') insert into EscolasPrivado_MISI (codigo, designacao) values ('1111230', 'Escola Profissional Gustave Eiffel (Pólo de Queluz)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1111431') insert into EscolasPrivado_MISI (codigo, designacao) values ('1111431', 'Escola Profissional Alda Brandão de Vasconcelos')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1111568') insert into EscolasPrivado_MISI (codigo, designacao) values ('1111568', 'Escola de Música Sons e Compassos')")
      ' The exclamation mark is an ordinary character inside a quoted literal, so this name goes
      ' in unchanged.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1111570') insert into EscolasPrivado_MISI (codigo, designacao) values ('1111570', 'Academia Ai! a Dança')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1111716') insert into EscolasPrivado_MISI (codigo, designacao) values ('1111716', 'Conservatório de Música de Sintra')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1113184') insert into EscolasPrivado_MISI (codigo, designacao) values ('1113184', 'Academia Espaço Dança de Torres Vedras')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1113387') insert into EscolasPrivado_MISI (codigo, designacao) values ('1113387', 'Conservatório de Música da Física de Torres Vedras Luís António Maldonado Rodrigues')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1113715') insert into EscolasPrivado_MISI (codigo, designacao) values ('1113715', 'Escola Profissional de Penafirme')")
      ' The lower-case 'vedras' at the end is stored as written. 1113184, 1113387 and 1113977
      ' write the same place name with a capital, and nothing here makes those spellings
      ' consistent.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1113858') insert into EscolasPrivado_MISI (codigo, designacao) values ('1113858', 'Escola Profissional Agrícola Fernando Barros Leal - Torres vedras')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1113860') insert into EscolasPrivado_MISI (codigo, designacao) values ('1113860', 'Escola de Serviços e Comércio do Oeste')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1113977') insert into EscolasPrivado_MISI (codigo, designacao) values ('1113977', 'Escola Internacional de Torres Vedras')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1114544') insert into EscolasPrivado_MISI (codigo, designacao) values ('1114544', 'Colégio José Álvaro Vidal')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1114754') insert into EscolasPrivado_MISI (codigo, designacao) values ('1114754', 'Conservatório Regional Silva Marques')")
      ' '(Sede)' marks this as the head entry of the six-code family noted above, but the guard
      ' does not know that. The row is checked and inserted on '1115285' alone.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1115285') insert into EscolasPrivado_MISI (codigo, designacao) values ('1115285', 'Escola Profissional Gustave Eiffel (Sede)')")
      ' This is another Gustave Eiffel entry with its own code. Its name matters only to whoever
      ' reads the row, not to the guard.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1115851') insert into EscolasPrivado_MISI (codigo, designacao) values ('1115851', 'Escola Profissional Gustave Eiffel (Pólo da Amadora)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1207134') insert into EscolasPrivado_MISI (codigo, designacao) values ('1207134', 'Academia de Música de Elvas - Manuel Rodrigues Coelho')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1214536') insert into EscolasPrivado_MISI (codigo, designacao) values ('1214536', 'Escola de Artes do Norte Alentejano - Portalegre')")
      ' This name contains two ' - ' separators. They are ordinary text inside one literal, so the
      ' value is still a single designacao.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1301461') insert into EscolasPrivado_MISI (codigo, designacao) values ('1301461', 'Centro Cultural de Amarante - Maria Amélia Laranjeira - Escola de Música e Dança')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1303938') insert into EscolasPrivado_MISI (codigo, designacao) values ('1303938', 'Conservatório de Música de Felgueiras')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1305010') insert into EscolasPrivado_MISI (codigo, designacao) values ('1305010', 'Externato Senhora do Carmo')")
      ' 1305314 is checked against EscolasPrivado_MISI only. A school with a matching name in
      ' Escolas_MISI, which is filled further down, has no effect on this statement.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1305314') insert into EscolasPrivado_MISI (codigo, designacao) values ('1305314', 'Conservatório do Vale de Sousa')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1306718') insert into EscolasPrivado_MISI (codigo, designacao) values ('1306718', 'Conservatório de Música da Maia')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1307708') insert into EscolasPrivado_MISI (codigo, designacao) values ('1307708', 'Artâmega - Academia das Artes do Marco de Canaveses')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1308177') insert into EscolasPrivado_MISI (codigo, designacao) values ('1308177', 'EPROMAT - Escola Edmundo Ferreira')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1308379') insert into EscolasPrivado_MISI (codigo, designacao) values ('1308379', 'Escola de Música Óscar da Silva')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1308715') insert into EscolasPrivado_MISI (codigo, designacao) values ('1308715', 'Escola de Música de Leça da Palmeira')")
      ' Each statement ends at the closing bracket of its values list. The '; ' that String.Join
      ' places between entries keeps this insert apart from the next IF, so the next guard is not
      ' read as part of this one.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1309479') insert into EscolasPrivado_MISI (codigo, designacao) values ('1309479', 'Colégio Nova Encosta')")
      ' Both commas here fall inside the quotes, so the whole text is one designacao value.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1310130') insert into EscolasPrivado_MISI (codigo, designacao) values ('1310130', 'CDVS-Conservatório de Dança, CRL.')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1310820') insert into EscolasPrivado_MISI (codigo, designacao) values ('1310820', 'Academia de Música de Paredes')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312048') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312048', 'Escola Artística e Profissional Árvore')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312077') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312077', 'Curso de Música Silva Monteiro')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312121') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312121', 'Academia de Música de Costa Cabral')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312163') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312163', 'Externato Académico')")
      ' The same escape applies here, so the stored name is Colégio "Júlio Dinis".
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312412') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312412', 'Colégio ""Júlio Dinis""')")
      ' 'Polo' here has no accent, while other names in the list write 'Pólo'. Both are stored as
      ' written, and whether a search treats them as equal depends on how accent-sensitive the
      ' column's collation is.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312643') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312643', 'Colégio INED - Polo II')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312776') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312776', 'Escola Profissional do Centro Juvenil de Campanhã')")
      ' Same designacao as 0205651. It becomes a row of its own because its code differs.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312788') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312788', 'Escola Profissional Bento de Jesus Caraça (Deleg.)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312817') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312817', 'Escola de Música Guilhermina Suggia')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312855') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312855', 'Escola de Música e Artes do Amial')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312907') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312907', 'Instituto das Artes e da Imagem')")
      ' This code differs from '0312918' only in its first character. The guard treats it as a
      ' different code, so a row already under '0312918' does not block this insert.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1312918') insert into EscolasPrivado_MISI (codigo, designacao) values ('1312918', 'Pallco, Performing Arts School & Conservatory')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1313520') insert into EscolasPrivado_MISI (codigo, designacao) values ('1313520', 'Escola Municipal de Música de Póvoa de Varzim')")
      ' In the entries that follow, a matching guard skips the insert only for its own code. A run
      ' against a partly filled table writes just the missing rows and leaves the others as they
      ' are.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1313582') insert into EscolasPrivado_MISI (codigo, designacao) values ('1313582', 'Colégio de Amorim')")
      ' This name overlaps with the two pole entries 0312846 and 0312918. Their codes differ, so
      ' this adds a third row.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1314955') insert into EscolasPrivado_MISI (codigo, designacao) values ('1314955', 'Centro de Cultura Musical de Caldas da Saúde')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1316923') insert into EscolasPrivado_MISI (codigo, designacao) values ('1316923', 'Conservatório de Música de Vila do Conde')")
      ' Two entries in the Gaia range close together in code order still compare only their own
      ' literals. The order of the list adds no dependency between them.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1317009') insert into EscolasPrivado_MISI (codigo, designacao) values ('1317009', 'Academia de Música de Vilar do Paraíso')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1317082') insert into EscolasPrivado_MISI (codigo, designacao) values ('1317082', 'Colégio de Nossa Senhora da Bonança')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1317239') insert into EscolasPrivado_MISI (codigo, designacao) values ('1317239', 'Colégio Oceanus')")
      ' 'Forum' is written without an accent and is stored that way. This method makes no attempt
      ' to match it against other spellings.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1317506') insert into EscolasPrivado_MISI (codigo, designacao) values ('1317506', 'Forum Cultural de Gulpilhares')")
      ' This name and that of 1106902 follow a similar pattern with a comma, but they differ in
      ' wording ('Tecnologias' against 'Tecnologia', and a place suffix). Under different codes
      ' they are two rows.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1317592') insert into EscolasPrivado_MISI (codigo, designacao) values ('1317592', 'EPAD Gaia - Escola Profissional de Artes, Tecnologias e Desporto de Gaia')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1317663') insert into EscolasPrivado_MISI (codigo, designacao) values ('1317663', 'Escola de Dança Ginasiano')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1317673') insert into EscolasPrivado_MISI (codigo, designacao) values ('1317673', 'Escola de Música de Perozinho')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1317952') insert into EscolasPrivado_MISI (codigo, designacao) values ('1317952', 'Conservatório Regional de Gaia')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1402633') insert into EscolasPrivado_MISI (codigo, designacao) values ('1402633', 'Conservatório de Música Jaime Chavinha')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1409660') insert into EscolasPrivado_MISI (codigo, designacao) values ('1409660', 'Escola Profissional de Coruche')")
      ' A generic name like this one can match words in other names, but no guard looks at
      ' designacao, so only '1410210' decides whether the row is added.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1410210') insert into EscolasPrivado_MISI (codigo, designacao) values ('1410210', 'Instituto de Formação Profissional')")
      ' This name is the bare Gustave Eiffel name with no bracketed suffix. It is still a separate
      ' row, because its code is unique within this list.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1410741') insert into EscolasPrivado_MISI (codigo, designacao) values ('1410741', 'Escola Profissional Gustave Eiffel')")
      ' The comma and the ª character are both inside the quoted name and are stored as part of
      ' designacao.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1414859') insert into EscolasPrivado_MISI (codigo, designacao) values ('1414859', 'EPRM - Escola Profissional de Rio Maior, Ldª')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1415643') insert into EscolasPrivado_MISI (codigo, designacao) values ('1415643', 'Escola Profissional de Salvaterra de Magos')")
      ' This is the base name of which 1101593 is a pole. Each row is inserted on its own code,
      ' and removing one entry from the list would not affect the other.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1416317') insert into EscolasPrivado_MISI (codigo, designacao) values ('1416317', 'Escola Técnica Profissional do Ribatejo')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1416706') insert into EscolasPrivado_MISI (codigo, designacao) values ('1416706', 'Conservatório de Música de Santarém')")
      ' Names in this region end with place names, some of them sharing a town with other entries.
      ' The shape of the statement is the same as everywhere else, so the same rules on quoting
      ' and codes apply.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1416780') insert into EscolasPrivado_MISI (codigo, designacao) values ('1416780', 'Escola Profissional Vale do Tejo')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1418017') insert into EscolasPrivado_MISI (codigo, designacao) values ('1418017', 'Centro de Formação Artística - Sociedade Filarmónica Gualdim Pais')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1418478') insert into EscolasPrivado_MISI (codigo, designacao) values ('1418478', 'Conservatório de Artes Canto Firme de Tomar')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1418644') insert into EscolasPrivado_MISI (codigo, designacao) values ('1418644', 'Escola Profissional de Tomar')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1419638') insert into EscolasPrivado_MISI (codigo, designacao) values ('1419638', 'Associação Torrejana de Ensino Profissional de Torres Novas')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1419822') insert into EscolasPrivado_MISI (codigo, designacao) values ('1419822', 'Conservatório de Música do Choral Phydellius')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1421213') insert into EscolasPrivado_MISI (codigo, designacao) values ('1421213', 'Escola Profissional de Ourém')")
      ' 1421213, 1421604, 1421636 and 1421824 share a town, and the last three are in the same
      ' code range. Four separate equality guards decide four separate inserts.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1421604') insert into EscolasPrivado_MISI (codigo, designacao) values ('1421604', 'Escola Profissional de Hotelaria de Fátima')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1421636') insert into EscolasPrivado_MISI (codigo, designacao) values ('1421636', 'Conservatório de Música de Ourém')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1421809') insert into EscolasPrivado_MISI (codigo, designacao) values ('1421809', 'Arabesque - Academia de Dança')")
      ' 'OUREARTE-' has a hyphen straight after the word with no space before it. It is stored
      ' exactly so, unlike the ' - ' separators in other names.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1421824') insert into EscolasPrivado_MISI (codigo, designacao) values ('1421824', 'OUREARTE- Escola de Música e Artes de Ourém')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1502186') insert into EscolasPrivado_MISI (codigo, designacao) values ('1502186', 'Colégio Penas Real')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1503325') insert into EscolasPrivado_MISI (codigo, designacao) values ('1503325', 'Colégio Campo de Flores')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1503338') insert into EscolasPrivado_MISI (codigo, designacao) values ('1503338', 'Escola Profissional de Educação para o Desenvolvimento')")
      ' Several Almada entries follow one another here in code order. Their common town plays no
      ' part in the guards, which compare codigo only.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1503462') insert into EscolasPrivado_MISI (codigo, designacao) values ('1503462', 'Conservatório de Artes Performativas de Almada')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1503545') insert into EscolasPrivado_MISI (codigo, designacao) values ('1503545', 'Escola Profissional de Almada')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1503592') insert into EscolasPrivado_MISI (codigo, designacao) values ('1503592', 'Escola Profissional Jean Piaget, Almada')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1503709') insert into EscolasPrivado_MISI (codigo, designacao) values ('1503709', 'Academia de Música de Almada')")
      ' The name is stored exactly as written between the quotes, spacing included, because
      ' nothing trims or normalises it before the insert.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1503858') insert into EscolasPrivado_MISI (codigo, designacao) values ('1503858', 'IEDP -  Instituto de Educação para o Desenvolvimento Profissional - Pólo de Almada')")
      ' The dots and brackets in '(Ca.Da)' are plain text, and none of them has any special
      ' meaning inside single quotes.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1503894') insert into EscolasPrivado_MISI (codigo, designacao) values ('1503894', 'Escola Companhia Dança Almada (Ca.Da)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1504009') insert into EscolasPrivado_MISI (codigo, designacao) values ('1504009', 'Colégio Minerva - Espaço Casquilhos')")
      ' '- Sede' here has no space before the hyphen, unlike 1110958's ' - Sede'. Each designacao
      ' keeps its own form.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1504025') insert into EscolasPrivado_MISI (codigo, designacao) values ('1504025', 'Brincadeiras ao Cubo - Sede')")
      ' Same designacao as 0205651 and 1312788. It is inserted separately under its own code.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1504696') insert into EscolasPrivado_MISI (codigo, designacao) values ('1504696', 'Escola Profissional Bento de Jesus Caraça (Deleg.)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1506743') insert into EscolasPrivado_MISI (codigo, designacao) values ('1506743', 'Escola Profissional da Sybenia')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1507365') insert into EscolasPrivado_MISI (codigo, designacao) values ('1507365', 'Conservatório Regional de Artes do Montijo')")
      ' This is a long name ending in ' - EPM', all within one literal. As with the others, it is
      ' stored without trimming or any length check in this method.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1507833') insert into EscolasPrivado_MISI (codigo, designacao) values ('1507833', 'Associação para Formação Profissional e Desenvolvimento do Montijo - EPM')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1508865') insert into EscolasPrivado_MISI (codigo, designacao) values ('1508865', 'Conservatório Regional de Palmela')")
      ' This is the fourth code with this designacao. Like the others, it is checked and inserted
      ' on its code alone.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1510293') insert into EscolasPrivado_MISI (codigo, designacao) values ('1510293', 'Escola Profissional Bento de Jesus Caraça (Deleg.)')")
      ' A name beginning with 'Fundação' sorts among the Setúbal codes only because of its code.
      ' The list is ordered by code, never by name.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1512034') insert into EscolasPrivado_MISI (codigo, designacao) values ('1512034', 'Fundação Escola Profissional de Setúbal')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1512238') insert into EscolasPrivado_MISI (codigo, designacao) values ('1512238', 'Academia de Música e Belas-Artes Luísa Todi')")
      ' 1512238, 1512342, 1512541 and 1512542 sit close together and share a town. Consecutive
      ' codes in this range need no special handling, because each guard is an exact match.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1512342') insert into EscolasPrivado_MISI (codigo, designacao) values ('1512342', 'Conservatório Regional de Setúbal')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1512541') insert into EscolasPrivado_MISI (codigo, designacao) values ('1512541', 'Escola Profissional Cristóvão Colombo - Pólo de Setúbal')")
      ' '1512541' and '1512542' are consecutive codes, and each is checked and inserted
      ' independently.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1512542') insert into EscolasPrivado_MISI (codigo, designacao) values ('1512542', 'Academia de Dança Contemporânea de Setúbal')")
      ' Adding a code that falls between two existing ones means inserting a new List.Add at that
      ' point to keep the code order readable. The batch result would be the same at any position.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1513846') insert into EscolasPrivado_MISI (codigo, designacao) values ('1513846', 'Escola das Artes do Alentejo Litoral')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1601123') insert into EscolasPrivado_MISI (codigo, designacao) values ('1601123', 'Conservatório de Música e Dança de Arcos de Valdevez')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1602049') insert into EscolasPrivado_MISI (codigo, designacao) values ('1602049', 'Academia de Música Fernandes Fão')")
      ' Nothing in this method checks that a code is unique across the list. If the same code were
      ' added twice, the first statement to run would win, as the comment near the top of the list
      ' describes.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1604905') insert into EscolasPrivado_MISI (codigo, designacao) values ('1604905', 'Academia Musical de Monção')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1608791') insert into EscolasPrivado_MISI (codigo, designacao) values ('1608791', 'Academia de Música da Fortaleza de Valença')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1609671') insert into EscolasPrivado_MISI (codigo, designacao) values ('1609671', 'Academia de Música de Viana do Castelo')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1703044') insert into EscolasPrivado_MISI (codigo, designacao) values ('1703044', 'Academia de Artes de Chaves')")
      ' This name runs to 99 characters. If designacao is declared shorter than that, the server
      ' rejects or cuts the value according to its ANSI_WARNINGS setting, which depends on the
      ' table and not on this code. The hyphen in 'Chaves-Associação' has no spaces around it and
      ' is stored so.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1703147') insert into EscolasPrivado_MISI (codigo, designacao) values ('1703147', 'Escola Profissional de Chaves-Associação Promotora do Ensino Profissional para o Alto Tâmega (Sede)')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1714006') insert into EscolasPrivado_MISI (codigo, designacao) values ('1714006', 'Conservatório Regional de Música de Vila Real')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1804289') insert into EscolasPrivado_MISI (codigo, designacao) values ('1804289', 'Academia de Artes de Cinfães')")
      ' Short names such as this one need no more care than long ones. The two literals must still
      ' be closed with single quotes, and the statement must end at the closing bracket.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1805987') insert into EscolasPrivado_MISI (codigo, designacao) values ('1805987', 'Colégio de Lamego')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1814005') insert into EscolasPrivado_MISI (codigo, designacao) values ('1814005', 'Conservatório de Música e Artes do Dão')")
      ' The guard and the values clause here carry the same code, '1818430'. When copying any
      ' entry as a template, both copies of the code must be changed together.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1818430') insert into EscolasPrivado_MISI (codigo, designacao) values ('1818430', 'Conservatório Regional de Música de Ferreirim')")
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1823139') insert into EscolasPrivado_MISI (codigo, designacao) values ('1823139', 'Escola de Dança Lugar Presente')")
      ' The 'Dr.' abbreviation is plain text. After 1824366, the next List.Add switches to
      ' Escolas_MISI, so every private-school statement runs before any Escolas_MISI statement in
      ' the single batch.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1823244') insert into EscolasPrivado_MISI (codigo, designacao) values ('1823244', 'Conservatório Regional de Música Dr. José de Azeredo Perdigão')")
      ' This shares the start of its name with 0102844, but it has its own code, so both rows are
      ' inserted.
      List.Add("IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo ='1824366') insert into EscolasPrivado_MISI (codigo, designacao) values ('1824366', 'Conservatório de Música da Jobra, Pólo de Vouzela')")

      '*********************************************
      '* Escolas_MISI
      '*********************************************

      List.Add("IF NOT EXISTS (SELECT * FROM Escolas_MISI WHERE Cod_Escola ='806769')   insert into Escolas_MISI (Cod_Escola, Agrup_ID, Nome, Sede, Freguesia, Encerrado)   values ('806769', '145415', 'Escola Básica Centro Escolar da Luz, Lagos', 'N', '080700', 0)")
      ' Escolas_MISI entries are guarded on Cod_Escola alone and written as six-character strings.
      ' These guards never read EscolasPrivado_MISI, and the earlier guards never read
      ' Escolas_MISI, so the two sets do not block each other.
      List.Add("IF NOT EXISTS (SELECT * FROM Escolas_MISI WHERE Cod_Escola ='730003')   insert into Escolas_MISI (Cod_Escola, Agrup_ID, Nome, Sede, Freguesia, Encerrado)   values ('730003', '', 'Escola Portuguesa de Luanda', 'N', '990100', 0)")
      ' Cod_Escola, Agrup_ID, Sede and Freguesia go in as quoted strings, while Encerrado is a
      ' bare number. Keep that quoting. For example, '080700' written without quotes would be read
      ' as the integer 80700 and lose its leading zero. The extra spaces between the guard, the
      ' insert and values have no effect on the SQL.
      List.Add("IF NOT EXISTS (SELECT * FROM Escolas_MISI WHERE Cod_Escola ='806175')   insert into Escolas_MISI (Cod_Escola, Agrup_ID, Nome, Sede, Freguesia, Encerrado)   values ('806175', '', 'Escola Portuguesa de São Tomé e Príncipe', 'N', '990100', 0)")
      ' These three entries share the same Agrup_ID and Freguesia values. Only Cod_Escola is
      ' checked, so the shared values do not stop any of them from being inserted.
      List.Add("IF NOT EXISTS (SELECT * FROM Escolas_MISI WHERE Cod_Escola ='806176')   insert into Escolas_MISI (Cod_Escola, Agrup_ID, Nome, Sede, Freguesia, Encerrado)   values ('806176', '', 'Escola Portuguesa de Cabo Verde', 'N', '990100', 0)")
      ' This conservatory goes into Escolas_MISI with the six-column layout, not into
      ' EscolasPrivado_MISI. Its guard looks only at Escolas_MISI, so it is added even if a row
      ' for the same school exists in the other table.
      List.Add("IF NOT EXISTS (SELECT * FROM Escolas_MISI WHERE Cod_Escola ='806370')   insert into Escolas_MISI (Cod_Escola, Agrup_ID, Nome, Sede, Freguesia, Encerrado)   values ('806370', '', 'Conservatório de Música de Loulé - Francisco Rosado', 'N', '080800', 0)")

      '*********************************************
      '* RUN
      '*********************************************

      SQL.X(BdItem.MISI, String.Join("; ", List), SQL.EmptyParam)

    End Sub

  End Class
End Namespace
