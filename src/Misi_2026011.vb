' Updates the Freguesias_MISI table in two passes, with Run handing control to the inherited
' MotherRun and ChildRun doing the table work. The first pass sets Observacoes to 'Extinta' on the
' rows whose CodFreg is in a fixed code list. The second pass inserts a fixed set of code/name
' pairs with Observacoes 'Nova', skipping any code that is already present. Neither pass puts a
' code or name straight into the SQL text. Each builds numbered parameter names, joins those names
' into the command and sends the values in a parameter list. Both commands pass BdItem.Local as
' their first argument, the same value the Bd property reports.
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Misi_2026011
  Inherits MisiHelper
  Implements IUpdateBD


  ''' <summary>
  ''' Gives BdItem.Local, the same value both SQL.X calls below receive first, so the database this
  ''' property names matches the one ChildRun targets.
  ''' </summary>
  Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.Local
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2026.011"
  End Function

  Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2026, 7, 15, 10, 0, 0)
    End Get
  End Property

  ''' <summary>
  ''' Delegates only to the inherited MotherRun. Nothing here calls ChildRun directly.
  ''' </summary>
  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  ''' <summary>
  ''' The update runs before the insert, so newly inserted rows keep 'Nova' even if a code were in
  ''' both lists. Reversing the order would let the update overwrite that marker on such a row.
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)
    ExtinguirUnioesFreguesias()
    RestaurarFreguesias()
  End Sub

  Private Sub ExtinguirUnioesFreguesias()
    ' The codes are six-character strings, some containing letters, so they are kept as text and
    ' compared as text in the IN list. A repeated code would only add a duplicate parameter value,
    ' and the match would be the same.
    Dim codigos = {
      "010121", "010122", "010123", "150107", "020106", "020209", "020210", "070208", "0302FE", "030293",
      "050106", "030421", "060220", "050227", "050228", "050230", "010611", "010610", "140909", "050333",
      "050332", "050336", "050334", "120715", "010706", "030616", "030617", "030618", "030620", "010808",
      "080507", "020807", "020808", "060519", "060521", "060520", "030885", "030891", "030876", "030882",
      "030887", "030889", "080707", "100940", "100936", "080812", "110812", "060708", "130530", "130738",
      "130814", "130812", "130813", "130811", "011109", "070611", "070612", "021010", "021118", "021122",
      "081006", "011320", "061122", "142121", "142122", "142120", "021207", "011509", "130919", "130917",
      "130918", "170816", "101519", "101518", "160754", "121308", "070909", "070910", "131314", "131315",
      "131313", "141508", "141507", "010936", "010934", "010932", "010933", "171111", "141634", "150913",
      "091233", "091232", "151007", "021309", "011711", "011710", "081309", "081310", "111123", "111127",
      "111126", "182011", "182013", "081410", "081411", "141820", "182133", "182127", "182131", "111324",
      "111321", "131809", "011813", "011814", "011812", "131506", "160941", "160944", "160942", "131635",
      "131634", "131633", "131632", "031257", "031255", "031254", "031252", "131731", "131726", "131730",
      "131727", "131728", "131729", "131725", "031409"
    }

    ' The index overload of Select numbers each parameter by position. The first code "010121"
    ' becomes @cod0 with that value, the second becomes @cod1, and so on, so every name is unique
    ' within this command.
    Dim paramsList As List(Of SqlClient.SqlParameter) = codigos.Select(Function(cod, i) New SqlClient.SqlParameter("@cod" & i, cod)).ToList()

    ' Only the generated names enter the SQL text, for example "@cod0, @cod1, @cod2". The codes
    ' themselves travel as parameter values. The array is non-empty, so the IN list is never
    ' empty.
    Dim inClause As String = String.Join(", ", paramsList.Select(Function(p) p.ParameterName))

    ' Codes with no matching row are simply not matched. Rows already marked 'Extinta' get the
    ' same value again, so repeating this step changes nothing further. Other columns, including
    ' the names, are left as they are.
    SQL.X(BdItem.Local, "UPDATE Freguesias_MISI SET Observacoes = 'Extinta' WHERE CodFreg IN (" & inClause & ")", 6000, paramsList)
  End Sub

  Private Sub RestaurarFreguesias()
    ' The From initializer calls Add for each pair, so a repeated key would throw
    ' ArgumentException before any SQL is built. Names may repeat under different keys, for
    ' example "Terrugem" under both 120716 and 111135, because only the key must be unique.
    Dim novasFreguesias As New Dictionary(Of String, String) From {
        {"010130", "Águeda"},
        {"010133", "Borralha"},
        {"010131", "Barrô"},
        {"010129", "Aguada de Baixo"},
        {"010132", "Belazaima do Chão"},
        {"010134", "Castanheira do Vouga"},
        {"010128", "Agadão"},
        {"150108", "Alcácer do Sal (Santa Maria do Castelo)"},
        {"150109", "Alcácer do Sal (Santiago)"},
        {"150110", "Santa Susana"},
        {"020107", "Aljustrel"},
        {"020108", "Rio de Moinhos"},
        {"020211", "Almodôvar"},
        {"020214", "Senhora da Graça dos Padrões"},
        {"020213", "Santa-Clara-a-Nova"},
        {"020212", "Gomes Aires"},
        {"070210", "Gafanhoeira (São Pedro)"},
        {"070211", "Sabugueiro"},
        {"0302FK", "Silveiros"},
        {"0302FJ", "Rio Covo (Santa Eulália)"},
        {"0302FI", "Barcelos"},
        {"0302FL", "Vila Boa"},
        {"0302FM", "Vila Frescainha (São Martinho)"},
        {"0302FN", "Vila Frescainha (São Pedro)"},
        {"050107", "Belmonte"},
        {"050108", "Colmeal da Torre"},
        {"030424", "Refojos de Basto"},
        {"030422", "Outeiro"},
        {"030423", "Painzela"},
        {"060225", "Cantanhede"},
        {"060226", "Pocariça"},
        {"050232", "Escalos de Baixo"},
        {"050235", "Mata"},
        {"050233", "Escalos de Cima"},
        {"050234", "Lousa"},
        {"050236", "Ninho do Açor"},
        {"050237", "Sobral do Campo"},
        {"010616", "Sobrado"},
        {"010612", "Bairros"},
        {"010615", "Raiva"},
        {"010614", "Pedorido"},
        {"010613", "Paraíso"},
        {"140910", "Coruche"},
        {"140912", "Fajarda"},
        {"140911", "Erra"},
        {"050340", "Cantar-Galo"},
        {"050346", "Vila do Carvalho"},
        {"050339", "Barco"},
        {"050342", "Coutada"},
        {"050344", "Peso"},
        {"050345", "Vales do Rio"},
        {"050341", "Casegas"},
        {"050343", "Ourondo"},
        {"120716", "Terrugem"},
        {"120717", "Vila Boim"},
        {"010707", "Anta"},
        {"010708", "Guetim"},
        {"030621", "Apúlia"},
        {"030625", "Fão"},
        {"030622", "Belinho"},
        {"030627", "Mar"},
        {"030624", "Esposende"},
        {"030628", "Marinhas"},
        {"030626", "Gandra"},
        {"030629", "Palmeira de Faro"},
        {"030623", "Curvos"},
        {"010810", "Beduído"},
        {"010811", "Veiros"},
        {"080509", "Conceição"},
        {"080510", "Estoi"},
        {"020809", "Alfundão"},
        {"020812", "Peroguarda"},
        {"020811", "Ferreira do Alentejo"},
        {"020810", "Canhestros"},
        {"060525", "Alhadas"},
        {"060526", "Brenha"},
        {"060528", "Ferreira-a-Nova"},
        {"060529", "Santana"},
        {"060527", "Buarcos"},
        {"060530", "São Julião da Figueira da Foz"},
        {"030898", "Prazins Santo Tirso"},
        {"030896", "Corvite"},
        {"0308FD", "Tabuadelo"},
        {"0308FB", "São Faustino"},
        {"030892", "Airão (Santa Maria)"},
        {"030893", "Airão São João"},
        {"0308FE", "Vermil"},
        {"030895", "Conde"},
        {"030897", "Gandarela"},
        {"0308FA", "Sande (Vila Nova)"},
        {"030899", "Sande (São Clemente)"},
        {"0308FC", "Serzedo"},
        {"030894", "Calvos"},
        {"080710", "Bensafrim"},
        {"080709", "Barão de São João"},
        {"100944", "Souto da Carpalhosa"},
        {"100943", "Ortigosa"},
        {"100942", "Monte Redondo"},
        {"100941", "Carreira"},
        {"080814", "Querença"},
        {"080815", "Tôr"},
        {"080813", "Benafim"},
        {"110816", "Lourinhã"},
        {"110815", "Atalaia"},
        {"060709", "Lousã"},
        {"060710", "Vilarinho"},
        {"130534", "Lustosa"},
        {"130533", "Barrosas (Santo Estêvão)"},
        {"130743", "Penha Longa"},
        {"130742", "Paços de Gaiolo"},
        {"130823", "São Mamede de Infesta"},
        {"130824", "Freguesia da Senhora da Hora"},
        {"130820", "Matosinhos"},
        {"130818", "Leça da Palmeira"},
        {"130821", "Perafita"},
        {"130817", "Lavra"},
        {"130822", "Santa Cruz do Bispo"},
        {"130815", "Custóias"},
        {"130819", "Leça do Balio"},
        {"130816", "Guifões"},
        {"011111", "Mealhada"},
        {"011112", "Ventosa do Bairro"},
        {"011110", "Antes"},
        {"070613", "Cortiçadas de Lavre"},
        {"070614", "Lavre"},
        {"070615", "Nossa Senhora da Vila"},
        {"070616", "Nossa Senhora do Bispo"},
        {"070617", "Silveiras"},
        {"021011", "Safara"},
        {"021012", "Santo Aleixo da Restauração"},
        {"021123", "Bicos"},
        {"021124", "Colos"},
        {"021125", "Vale de Santiago"},
        {"081008", "Moncarapacho"},
        {"081007", "Fuseta"},
        {"011323", "Nogueira do Cravo"},
        {"011324", "Pindelo"},
        {"061127", "Ervedal"},
        {"061128", "Vila Franca da Beira"},
        {"142126", "Matas"},
        {"142124", "Cercal"},
        {"142128", "Rio de Couros"},
        {"142123", "Casal dos Bernardos"},
        {"142125", "Gondemaria"},
        {"142127", "Olival"},
        {"021209", "Garvão"},
        {"021210", "Santa Luzia"},
        {"011511", "Ovar"},
        {"011512", "São João"},
        {"011510", "Arada"},
        {"011513", "São Vicente de Pereira Jusã"},
        {"130926", "Sanfins de Ferreira"},
        {"130923", "Lamoso"},
        {"130921", "Codessos"},
        {"130922", "Frazão"},
        {"130920", "Arreigada"},
        {"130925", "Paços de Ferreira"},
        {"130924", "Modelos"},
        {"170818", "Poiares"},
        {"170817", "Canelas"},
        {"101524", "Santiago de Litém"},
        {"101525", "São Simão de Litém"},
        {"101520", "Albergaria dos Doze"},
        {"101521", "Guia"},
        {"101522", "Ilha"},
        {"101523", "Mata Mourisca"},
        {"160761", "Gaifar"},
        {"160762", "Sandiães"},
        {"160763", "Vilar das Almas"},
        {"121309", "Ponte de Sor"},
        {"121310", "Tramaga"},
        {"121311", "Vale de Açor"},
        {"070912", "Amieira"},
        {"070911", "Alqueva"},
        {"070914", "São Bartolomeu do Outeiro"},
        {"070913", "Oriola"},
        {"131316", "Aguçadoura"},
        {"131321", "Navais"},
        {"131322", "Póvoa de Varzim"},
        {"131320", "Beiriz"},
        {"131318", "Argivai"},
        {"131319", "Aver-o-Mar"},
        {"131317", "Amorim"},
        {"131323", "Terroso"},
        {"141512", "Salvaterra de Magos"},
        {"141509", "Foros de Salvaterra"},
        {"141510", "Glória do Ribatejo"},
        {"141511", "Granho"},
        {"010945", "São Miguel de Souto"},
        {"010943", "Mosteirô"},
        {"010941", "Lobão"},
        {"010939", "Gião"},
        {"010942", "Louredo"},
        {"010940", "Guisande"},
        {"010937", "Caldas de São Jorge"},
        {"010944", "Pigeiros"},
        {"010938", "Canedo"},
        {"010946", "Vale"},
        {"010947", "Vila Maior"},
        {"171114", "Lobrigos (São Miguel)"},
        {"171113", "Lobrigos (São João Baptista)"},
        {"171115", "Sanhoane"},
        {"141635", "São Vicente do Paul"},
        {"141636", "Vale de Figueira"},
        {"150914", "São Domingos"},
        {"150915", "Vale de Água"},
        {"091241", "Seia"},
        {"091240", "São Romão"},
        {"091237", "Lapa dos Dinheiros"},
        {"091238", "Santa Marinha"},
        {"091239", "São Martinho"},
        {"151010", "Seixal"},
        {"151008", "Arrentela"},
        {"151009", "Paio Pires"},
        {"021311", "Vila Nova de São Bento"},
        {"021310", "Vale de Vargo"},
        {"011715", "Silva Escura"},
        {"011713", "Dornelas"},
        {"011712", "Cedrim"},
        {"011714", "Freguesia Paradela"},
        {"081311", "Alcantarilha"},
        {"081313", "Pêra"},
        {"081312", "Algoz"},
        {"081314", "Tunes"},
        {"111129", "Almargem do Bispo"},
        {"111132", "Pêro Pinheiro"},
        {"111131", "Montelavar"},
        {"111134", "São João das Lampas"},
        {"111135", "Terrugem"},
        {"111133", "Queluz"},
        {"111130", "Belas"},
        {"182015", "Gouviães"},
        {"182017", "Ucanha"},
        {"182016", "Tarouca"},
        {"182014", "Dálvares"},
        {"081414", "Conceição"},
        {"081413", "Cabanas de Tavira"},
        {"081415", "Luz de Tavira"},
        {"081416", "Santo Estêvão"},
        {"141823", "Serra"},
        {"141822", "Junceira"},
        {"182139", "Vilar de Besteiros"},
        {"182135", "Mosteiro de Fráguas"},
        {"182134", "Barreiro de Besteiros"},
        {"182138", "Tourigo"},
        {"182137", "São Miguel do Outeiro"},
        {"182136", "Sabugosa"},
        {"111328", "Dois Portos"},
        {"111330", "Runa"},
        {"111327", "A dos Cunhados"},
        {"111329", "Maceira"},
        {"131812", "Alvarelhos"},
        {"131813", "Guidões"},
        {"011817", "Ponte de Vagos"},
        {"011818", "Santa Catarina"},
        {"011820", "Vagos"},
        {"011819", "Santo António"},
        {"011816", "Fonte de Angeão"},
        {"011815", "Covão do Lobo"},
        {"131507", "Campo"},
        {"131508", "Sobrado"},
        {"160949", "Barroselas"},
        {"160951", "Carvoeiro"},
        {"160952", "Mazarefes"},
        {"160954", "Vila Fria"},
        {"160950", "Cardielos"},
        {"160953", "Serreleis"},
        {"131643", "Rio Mau"},
        {"131638", "Arcos"},
        {"131642", "Retorta"},
        {"131644", "Tougues"},
        {"131641", "Malta"},
        {"131639", "Canidelo"},
        {"131640", "Fornelo"},
        {"131645", "Vairão"},
        {"031269", "Ruivães"},
        {"031267", "Novais"},
        {"031265", "Gondifelos"},
        {"031263", "Cavalões"},
        {"031268", "Outiz"},
        {"031264", "Esmeriz"},
        {"031262", "Cabeçudos"},
        {"031261", "Avidos"},
        {"031266", "Lagoa"},
        {"131745", "Serzedo"},
        {"131739", "Perosinho"},
        {"131734", "Gulpilhares"},
        {"131746", "Valadares"},
        {"131741", "Santa Marinha"},
        {"131742", "São Pedro da Afurada"},
        {"131736", "Mafamude"},
        {"131747", "Vilar do Paraíso"},
        {"131738", "Pedroso"},
        {"131743", "Seixezelo"},
        {"131740", "Sandim"},
        {"131737", "Olival"},
        {"131735", "Lever"},
        {"131732", "Crestuma"},
        {"131733", "Grijó"},
        {"131744", "Sermonde"},
        {"031410", "Tagilde"},
        {"031411", "Vizela (São Paio)"}
    }

    ' Each dictionary entry adds two parameters, a code and a name. The command therefore carries
    ' twice as many parameters as entries, and SQL Server caps a single command at 2100
    ' parameters.
    Dim paramsList As New List(Of SqlClient.SqlParameter)
    ' Collects one row constructor per entry, and these are later joined into the VALUES list.
    Dim valuesList As New List(Of String)
    ' Gives the code and name of the same entry a shared numeric suffix, so each row constructor
    ' refers to its own pair.
    Dim count As Integer = 0

    ' Row order does not affect the outcome, because the NOT EXISTS test checks each row on its
    ' own against the existing table. The keys are unique, so no two rows in VALUES share a code.
    For Each kvp In novasFreguesias
      ' The first pair {"010130", "Águeda"} with count 0 yields @cod0 and @nome0 and the row text
      ' "(@cod0, @nome0)". The next pair yields @cod1 and @nome1. The @cod prefix is also used in
      ' ExtinguirUnioesFreguesias, but each method sends its own parameter list, so the names do
      ' not clash.
      Dim pCod = "@cod" & count
      Dim pNome = "@nome" & count
      paramsList.Add(New SqlClient.SqlParameter(pCod, kvp.Key))
      paramsList.Add(New SqlClient.SqlParameter(pNome, kvp.Value))
      valuesList.Add("(" & pCod & ", " & pNome & ")")
      count += 1
    Next

    ' The VALUES list becomes a derived table named novas with columns CodFreg and Freguesia.
    ' Freguesia is copied unchanged into FreguesiaAscii, so accented text such as "Águeda" lands
    ' in both columns. NOT EXISTS skips any code already in the table, so repeated runs add only
    ' missing codes and never change an existing row's name or Observacoes.
    Dim comando As String = "INSERT INTO Freguesias_MISI (CodFreg, Freguesia, FreguesiaAscii, Observacoes) " &
                        "SELECT novas.CodFreg, novas.Freguesia, novas.Freguesia, 'Nova' " &
                        "FROM (VALUES " & String.Join(", ", valuesList) & ") AS novas (CodFreg, Freguesia) " &
                        "WHERE NOT EXISTS (SELECT 1 FROM Freguesias_MISI f WHERE f.CodFreg = novas.CodFreg)"

    ' All new rows go in one command. Building one command per entry would send the same rows in
    ' many round trips instead of one.
    SQL.X(BdItem.Local, comando, 6000, paramsList)
  End Sub

End Class
End Namespace
