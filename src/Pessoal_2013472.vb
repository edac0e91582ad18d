' Renames parish names stored in the FreguesiasSIOE table of the Pessoal database. Each listed old
' name is replaced by its new name, but only on rows whose linked ME_Freguesias code begins with a
' given four-character prefix. The class fits the update framework through IUpdateBD: Run passes
' pkEscola to the inherited MotherRun, and the overriding ChildRun does the work. ChildRun returns
' early if the Versao table already holds this update's version string, or if FreguesiasSIOE has
' no active rows. Otherwise it walks the Correspondencias table and sends one parameterised UPDATE
' per entry, tagging every changed row with the _LogVersao text.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports InovarMais.Core.Shared
Imports InovarMais.Core

Namespace LorroTix

    ''' <summary>
    ''' Inherits from PessoalHelper, whose MotherRun is what Run invokes, and overrides its Version
    ''' and ChildRun members. Declared Friend, so it can only be reached from inside this assembly.
    ''' </summary>
    Friend Class Pessoal_2013472
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Reports BdItem.Pessoal to IUpdateBD callers. It is the same database item that every
        ''' SQL.Q and SQL.X call in ChildRun passes explicitly, so the property and those calls must
        ''' be changed together if the target database ever differs.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ''' <summary>
        ''' Returns a fixed timestamp built anew on each read rather than the current clock, so
        ''' every instance and every call reports the same value.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 7, 12, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' Text written to ModifiedBy on each row the UPDATE changes, which lets those rows be
        ''' picked out afterwards by that column. It repeats the number that Version returns, so the
        ''' two must be edited together. Nothing in this class reassigns it, even though it is not
        ''' ReadOnly.
        ''' </summary>
        Private _LogVersao As String = "Atualização 2013.472"

        ''' <summary>
        ''' Jagged array of three-string rows. Index 0 is compared with the first four characters of
        ''' ME_Freguesias.CodFreg, index 1 must equal the current FreguesiasSIOE.Freguesia exactly,
        ''' and index 2 is the value written in its place. Old names repeat under different prefixes
        ''' with different targets: Conceição under 0805 becomes Conceição e Estoi, but under 0814
        ''' it becomes Conceição e Cabanas de Tavira. The prefix is what keeps such rows apart. Each
        ''' row needs at least three entries, or the loop throws IndexOutOfRangeException.
        ''' </summary>
        Private ReadOnly Correspondencias As String()() = {
                                                            New String() {"0101", "Agadão", "Belazaima do Chão, Castanheira do Vouga e Agadão"},
New String() {"0101", "Aguada de Baixo", "Barrô e Aguada de Baixo"},
New String() {"0101", "Águeda", "Águeda e Borralha"},
New String() {"0101", "Barrô", "Barrô e Aguada de Baixo"},
New String() {"0101", "Belazaima do Chão", "Belazaima do Chão, Castanheira do Vouga e Agadão"},
New String() {"0101", "Borralha", "Águeda e Borralha"},
New String() {"0101", "Castanheira do Vouga", "Belazaima do Chão, Castanheira do Vouga e Agadão"},
New String() {"0106", "Bairros", "Sobrado e Bairros"},
New String() {"0106", "Paraíso", "Raiva, Pedorido e Paraíso"},
New String() {"0106", "Pedorido", "Raiva, Pedorido e Paraíso"},
New String() {"0106", "Raiva", "Raiva, Pedorido e Paraíso"},
New String() {"0106", "Sobrado", "Sobrado e Bairros"},
New String() {"0107", "Anta", "Anta e Guetim"},
New String() {"0107", "Guetim", "Anta e Guetim"},
New String() {"0108", "Beduído", "Beduído e Veiros"},
New String() {"0108", "Veiros", "Beduído e Veiros"},
New String() {"0109", "Caldas de São Jorge", "Caldas de São Jorge e de Pigeiros"},
New String() {"0109", "Canedo", "Canedo, Vale e Vila Maior"},
New String() {"0109", "Gião", "Lobão, Gião, Louredo e Guisande"},
New String() {"0109", "Guisande", "Lobão, Gião, Louredo e Guisande"},
New String() {"0109", "Lobão", "Lobão, Gião, Louredo e Guisande"},
New String() {"0109", "Louredo", "Lobão, Gião, Louredo e Guisande"},
New String() {"0109", "Mosteirô", "São Miguel do Souto e Mosteirô"},
New String() {"0109", "Pigeiros", "Caldas de São Jorge e de Pigeiros"},
New String() {"0109", "São Miguel de Souto", "São Miguel do Souto e Mosteirô"},
New String() {"0109", "Vale", "Canedo, Vale e Vila Maior"},
New String() {"0109", "Vila Maior", "Canedo, Vale e Vila Maior"},
New String() {"0111", "Antes", "Mealhada, Ventosa do Bairro e Antes"},
New String() {"0111", "Mealhada", "Mealhada, Ventosa do Bairro e Antes"},
New String() {"0111", "Ventosa do Bairro", "Mealhada, Ventosa do Bairro e Antes"},
New String() {"0113", "Nogueira do Cravo", "Nogueira do Cravo e Pindelo"},
New String() {"0113", "Pindelo", "Nogueira do Cravo e Pindelo"},
New String() {"0115", "Arada", "Ovar, S.João, Arada e S.Vicente de Pereira Jusã"},
New String() {"0115", "Ovar", "Ovar, S.João, Arada e S.Vicente de Pereira Jusã"},
New String() {"0115", "São João", "Ovar, S.João, Arada e S.Vicente de Pereira Jusã"},
New String() {"0115", "São Vicente de Pereira Jusã", "Ovar, S.João, Arada e S.Vicente de Pereira Jusã"},
New String() {"0117", "Cedrim", "Cedrim e Paradela"},
New String() {"0117", "Dornelas", "Silva Escura e Dornelas"},
New String() {"0117", "Paradela", "Cedrim e Paradela"},
New String() {"0117", "Silva Escura", "Silva Escura e Dornelas"},
New String() {"0118", "Covão do Lobo", "Fonte de Angeão e Covão do Lobo"},
New String() {"0118", "Fonte de Angeão", "Fonte de Angeão e Covão do Lobo"},
New String() {"0118", "Ponte de Vagos", "Ponte de Vagos e Santa Catarina"},
New String() {"0118", "Santa Catarina", "Ponte de Vagos e Santa Catarina"},
New String() {"0118", "Santo António", "Vagos e Santo António"},
New String() {"0118", "Vagos", "Vagos e Santo António"},
New String() {"0201", "Aljustrel", "Aljustrel e Rio de Moinhos"},
New String() {"0201", "Rio de Moinhos", "Aljustrel e Rio de Moinhos"},
New String() {"0202", "Almodôvar", "Almodôvar e Graça dos Padrões"},
New String() {"0202", "Gomes Aires", "Santa Clara-a-Nova e Gomes Aires"},
New String() {"0202", "Santa Clara-a-Nova", "Santa Clara-a-Nova e Gomes Aires"},
New String() {"0202", "Senhora da Graça dos Padrões", "Almodôvar e Graça dos Padrões"},
New String() {"0208", "Alfundão", "Alfundão e Peroguarda"},
New String() {"0208", "Canhestros", "Ferreira do Alentejo e Canhestros"},
New String() {"0208", "Ferreira do Alentejo", "Ferreira do Alentejo e Canhestros"},
New String() {"0208", "Peroguarda", "Alfundão e Peroguarda"},
New String() {"0210", "Safara", "Safara e Santo Aleixo da Restauração"},
New String() {"0210", "Santo Aleixo da Restauração", "Safara e Santo Aleixo da Restauração"},
New String() {"0212", "Panoias e Conceição", "Panóias e Conceição"},
New String() {"0212", "Garvão", "Garvão e Santa Luzia"},
New String() {"0212", "Santa Luzia", "Garvão e Santa Luzia"},
New String() {"0213", "Vale de Vargo", "Vila Nova de São Bento e Vale de Vargo"},
New String() {"0213", "Vila Nova de São Bento", "Vila Nova de São Bento e Vale de Vargo"},
New String() {"0302", "Barcelos", "Barcelos, V.Boa, V.Frescainha"},
New String() {"0302", "Rio Covo (Santa Eulália)", "Silveiros e Rio Covo (Santa Eulália)"},
New String() {"0302", "Silveiros", "Silveiros e Rio Covo (Santa Eulália)"},
New String() {"0302", "Vila Boa", "Barcelos, V.Boa, V.Frescainha"},
New String() {"0302", "Vila Frescainha (São Martinho)", "Barcelos, V.Boa, V.Frescainha"},
New String() {"0302", "Vila Frescainha (São Pedro)", "Barcelos, V.Boa, V.Frescainha"},
New String() {"0304", "Outeiro", "Refojos de Basto, Outeiro e Painzela"},
New String() {"0304", "Painzela", "Refojos de Basto, Outeiro e Painzela"},
New String() {"0304", "Refojos de Basto", "Refojos de Basto, Outeiro e Painzela"},
New String() {"0306", "Apúlia", "Apúlia e Fão"},
New String() {"0306", "Belinho", "Belinho e Mar"},
New String() {"0306", "Curvos", "Palmeira de Faro e Curvos"},
New String() {"0306", "Esposende", "Esposende, Marinhas e Gandra"},
New String() {"0306", "Fão", "Apúlia e Fão"},
New String() {"0306", "Gandra", "Esposende, Marinhas e Gandra"},
New String() {"0306", "Mar", "Belinho e Mar"},
New String() {"0306", "Marinhas", "Esposende, Marinhas e Gandra"},
New String() {"0306", "Palmeira de Faro", "Palmeira de Faro e Curvos"},
New String() {"0307", "Paços", "Passos"},
New String() {"0308", "Airão (Santa Maria)", "Airão Santa Maria, Airão São João e Vermil"},
New String() {"0308", "Airão São João", "Airão Santa Maria, Airão São João e Vermil"},
New String() {"0308", "Calvos", "Serzedo e Calvos"},
New String() {"0308", "Conde", "Conde e Gandarela"},
New String() {"0308", "Corvite", "Prazins Santo Tirso e Corvite"},
New String() {"0308", "Gandarela", "Conde e Gandarela"},
New String() {"0308", "Prazins Santo Tirso", "Prazins Santo Tirso e Corvite"},
New String() {"0308", "Sande (São Clemente)", "Sande Vila Nova e Sande São Clemente"},
New String() {"0308", "Sande (Vila Nova)", "Sande Vila Nova e Sande São Clemente"},
New String() {"0308", "São Faustino", "Tabuadelo e São Faustino"},
New String() {"0308", "Serzedo", "Serzedo e Calvos"},
New String() {"0308", "Tabuadelo", "Tabuadelo e São Faustino"},
New String() {"0308", "Vermil", "Airão Santa Maria, Airão São João e Vermil"},
New String() {"0312", "Avidos", "Avidos e Lagoa"},
New String() {"0312", "Cabeçudos", "Esmeriz e Cabeçudos"},
New String() {"0312", "Cavalões", "Gondifelos, Cavalões e Outiz"},
New String() {"0312", "Esmeriz", "Esmeriz e Cabeçudos"},
New String() {"0312", "Gondifelos", "Gondifelos, Cavalões e Outiz"},
New String() {"0312", "Lagoa", "Avidos e Lagoa"},
New String() {"0312", "Novais", "Ruivães e Novais"},
New String() {"0312", "Outiz", "Gondifelos, Cavalões e Outiz"},
New String() {"0312", "Ruivães", "Ruivães e Novais"},
New String() {"0314", "Tagilde", "Tagilde e Vizela (São Paio)"},
New String() {"0314", "Vizela (São Paio)", "Tagilde e Vizela (São Paio)"},
New String() {"0409", "Urros e Peredo dos Castelhanos", "Urrós e Peredo dos Castelhanos"},
New String() {"0412", "Sobreiro de Baixo e Alvaredos", "Sobreiró de Baixo e Alvaredos"},
New String() {"0501", "Belmonte", "Belmonte e Colmeal da Torre"},
New String() {"0501", "Colmeal da Torre", "Belmonte e Colmeal da Torre"},
New String() {"0502", "Escalos de Baixo", "Escalos de Baixo e Mata"},
New String() {"0502", "Escalos de Cima", "Escalos de Cima e Lousa"},
New String() {"0502", "Lousa", "Escalos de Cima e Lousa"},
New String() {"0502", "Mata", "Escalos de Baixo e Mata"},
New String() {"0502", "Ninho do Açor", "Ninho do Açor e Sobral do Campo"},
New String() {"0502", "Sobral do Campo", "Ninho do Açor e Sobral do Campo"},
New String() {"0503", "Barco", "Barco e Coutada"},
New String() {"0503", "Cantar-Galo", "Cantar-Galo e Vila do Carvalho"},
New String() {"0503", "Casegas", "Casegas e Ourondo"},
New String() {"0503", "Coutada", "Barco e Coutada"},
New String() {"0503", "Ourondo", "Casegas e Ourondo"},
New String() {"0503", "Peso", "Peso e Vales do Rio"},
New String() {"0503", "Vales do Rio", "Peso e Vales do Rio"},
New String() {"0503", "Vila do Carvalho", "Cantar-Galo e Vila do Carvalho"},
New String() {"0602", "Cantanhede", "Cantanhede e Pocariça"},
New String() {"0602", "Pocariça", "Cantanhede e Pocariça"},
New String() {"0605", "Brenha", "Alhadas"},
New String() {"0605", "Buarcos", "Buarcos e São Julião"},
New String() {"0605", "Santana", "Ferreira-a-Nova"},
New String() {"0605", "São Julião da Figueira da Foz", "Buarcos e São Julião"},
New String() {"0607", "Lousã", "Lousã e Vilarinho"},
New String() {"0607", "Vilarinho", "Lousã e Vilarinho"},
New String() {"0611", "Ervedal", "Ervedal e Vila Franca da Beira"},
New String() {"0611", "Vila Franca da Beira", "Ervedal e Vila Franca da Beira"},
New String() {"0702", "Gafanhoeira (São Pedro)", "Gafanhoeira (São Pedro) e Sabugueiro"},
New String() {"0702", "Sabugueiro", "Gafanhoeira (São Pedro) e Sabugueiro"},
New String() {"0706", "São Cristóvão", "São Cristovão"},
New String() {"0706", "Cortiçadas de Lavre", "Cortiçadas de Lavre e Lavre"},
New String() {"0706", "Lavre", "Cortiçadas de Lavre e Lavre"},
New String() {"0706", "Nossa Senhora da Vila", "N.S. da Vila, N.S. do Bispo e Silveiras"},
New String() {"0706", "Nossa Senhora do Bispo", "N.S. da Vila, N.S. do Bispo e Silveiras"},
New String() {"0706", "Silveiras", "N.S. da Vila, N.S. do Bispo e Silveiras"},
New String() {"0709", "Alqueva", "Amieira e Alqueva"},
New String() {"0709", "Amieira", "Amieira e Alqueva"},
New String() {"0709", "Oriola", "São Bartolomeu do Outeiro e Oriola"},
New String() {"0709", "São Bartolomeu do Outeiro", "São Bartolomeu do Outeiro e Oriola"},
New String() {"0714", "Nossa Senhora da Conceição e São Bartolomeu", "Nossa Senhora da Conceição e de São Bartolomeu"},
New String() {"0805", "Conceição", "Conceição e Estoi"},
New String() {"0805", "Estoi", "Conceição e Estoi"},
New String() {"0807", "Barão de São João", "Bensafrim e Barão de São João"},
New String() {"0807", "Bensafrim", "Bensafrim e Barão de São João"},
New String() {"0808", "Benafim", "Querença, Tôr e Benafim"},
New String() {"0808", "Querença", "Querença, Tôr e Benafim"},
New String() {"0808", "Tôr", "Querença, Tôr e Benafim"},
New String() {"0810", "Fuseta", "Moncarapacho e Fuseta"},
New String() {"0810", "Moncarapacho", "Moncarapacho e Fuseta"},
New String() {"0813", "Alcantarilha", "Alcantarilha e Pêra"},
New String() {"0813", "Algoz", "Algoz e Tunes"},
New String() {"0813", "Pêra", "Alcantarilha e Pêra"},
New String() {"0813", "Tunes", "Algoz e Tunes"},
New String() {"0814", "Cabanas de Tavira", "Conceição e Cabanas de Tavira"},
New String() {"0814", "Conceição", "Conceição e Cabanas de Tavira"},
New String() {"0814", "Luz de Tavira", "Luz de Tavira e Santo Estêvão"},
New String() {"0814", "Santo Estêvão", "Luz de Tavira e Santo Estêvão"},
New String() {"0902", "Azinhal, Peva e Valverde", "Azinhal, Peva e Vale Verde"},
New String() {"0909", "Mêda, Outeiro de Gatos e Fonte Longa", "Meda, Outeiro de Gatos e Fonte Longa"},
New String() {"0910", "Alverca da Beira/Bouça Cova", "Alverca da Beira e Bouça Cova"},
New String() {"0910", "Valbom/Bogalhal", "Valbom e Bogalhal"},
New String() {"0910", "Vale do Massueime", "Freguesia do Vale do Massueime"},
New String() {"0912", "Lapa dos Dinheiros", "Seia, São Romão e Lapa dos Dinheiros"},
New String() {"0912", "Santa Marinha", "Santa Marinha e São Martinho"},
New String() {"0912", "São Martinho", "Santa Marinha e São Martinho"},
New String() {"0912", "São Romão", "Seia, São Romão e Lapa dos Dinheiros"},
New String() {"0912", "Seia", "Seia, São Romão e Lapa dos Dinheiros"},
New String() {"1009", "Carreira", "Monte Redondo e Carreira"},
New String() {"1009", "Monte Redondo", "Monte Redondo e Carreira"},
New String() {"1009", "Ortigosa", "Souto de Carpalhosa e Ortigosa"},
New String() {"1009", "Souto da Carpalhosa", "Souto de Carpalhosa e Ortigosa"},
New String() {"1014", "Serra d'El-Rei", "Serra d' El-Rei"},
New String() {"1015", "Albergaria dos Doze", "Santiago e S.Simão de Litém e Albergaria dos Doze"},
New String() {"1015", "Guia", "Guia, Ilha e Mata Mourisca"},
New String() {"1015", "Ilha", "Guia, Ilha e Mata Mourisca"},
New String() {"1015", "Mata Mourisca", "Guia, Ilha e Mata Mourisca"},
New String() {"1015", "Santiago de Litém", "Santiago e S.Simão de Litém e Albergaria dos Doze"},
New String() {"1015", "São Simão de Litém", "Santiago e S.Simão de Litém e Albergaria dos Doze"},
New String() {"1016", "Porto de Mós - São João Baptista e São Pedro", "Porto de Mós-São João Baptista e São Pedro"},
New String() {"1102", "S. Tiago dos Velhos", "São Tiago dos Velhos"},
New String() {"1108", "Atalaia", "Lourinhã e Atalaia"},
New String() {"1108", "Lourinhã", "Lourinhã e Atalaia"},
New String() {"1111", "S.Maria e S.Miguel, S.Martinho, S.Pedro Penaferrim", "S.Maria, S.Miguel, S.Martinho, S.Pedro Penaferrim"},
New String() {"1111", "Almargem do Bispo", "Almargem do Bispo, Pêro Pinheiro e Montelavar"},
New String() {"1111", "Belas", "Queluz e Belas"},
New String() {"1111", "Montelavar", "Almargem do Bispo, Pêro Pinheiro e Montelavar"},
New String() {"1111", "Pêro Pinheiro", "Almargem do Bispo, Pêro Pinheiro e Montelavar"},
New String() {"1111", "Queluz", "Queluz e Belas"},
New String() {"1111", "São João das Lampas", "São João das Lampas e Terrugem"},
New String() {"1111", "Terrugem", "São João das Lampas e Terrugem"},
New String() {"1113", "A dos Cunhados", "A dos Cunhados e Maceira"},
New String() {"1113", "Dois Portos", "Dois Portos e Runa"},
New String() {"1113", "Maceira", "A dos Cunhados e Maceira"},
New String() {"1113", "Runa", "Dois Portos e Runa"},
New String() {"1207", "Terrugem", "Terrugem e Vila Boim"},
New String() {"1207", "Vila Boim", "Terrugem e Vila Boim"},
New String() {"1213", "Ponte de Sor", "Ponte de Sor, Tramaga e Vale de Açor"},
New String() {"1213", "Tramaga", "Ponte de Sor, Tramaga e Vale de Açor"},
New String() {"1213", "Vale de Açor", "Ponte de Sor, Tramaga e Vale de Açor"},
New String() {"1305", "Barrosas (Santo Estêvão)", "Lustosa e Barrosas (Santo Estêvão)"},
New String() {"1305", "Lustosa", "Lustosa e Barrosas (Santo Estêvão)"},
New String() {"1307", "Paços de Gaiolo", "Penha Longa e Paços de Gaiolo"},
New String() {"1307", "Penha Longa", "Penha Longa e Paços de Gaiolo"},
New String() {"1308", "Custóias", "Custóias, Leça do Balio e Guifões"},
New String() {"1308", "Guifões", "Custóias, Leça do Balio e Guifões"},
New String() {"1308", "Lavra", "Perafita, Lavra e Santa Cruz do Bispo"},
New String() {"1308", "Leça da Palmeira", "Matosinhos e Leça da Palmeira"},
New String() {"1308", "Leça do Balio", "Custóias, Leça do Balio e Guifões"},
New String() {"1308", "Matosinhos", "Matosinhos e Leça da Palmeira"},
New String() {"1308", "Perafita", "Perafita, Lavra e Santa Cruz do Bispo"},
New String() {"1308", "Santa Cruz do Bispo", "Perafita, Lavra e Santa Cruz do Bispo"},
New String() {"1308", "São Mamede de Infesta", "São Mamede de Infesta e Senhora da Hora"},
New String() {"1308", "Senhora da Hora", "São Mamede de Infesta e Senhora da Hora"},
New String() {"1309", "Arreigada", "Frazão Arreigada"},
New String() {"1309", "Codessos", "Sanfins Lamoso Codessos"},
New String() {"1309", "Frazão", "Frazão Arreigada"},
New String() {"1309", "Lamoso", "Sanfins Lamoso Codessos"},
New String() {"1309", "Modelos", "Paços de Ferreira"},
New String() {"1309", "Sanfins de Ferreira", "Sanfins Lamoso Codessos"},
New String() {"1312", "Cedofeita,Ildefonso,Sé,Miragaia,Nicolau,Vitória", "Cedofeita, Ildefonso, Sé, Miragaia, Nicolau, Vitória"},
New String() {"1313", "Aguçadoura", "Aguçadoura e Navais"},
New String() {"1313", "Amorim", "A Ver-o-Mar, Amorim e Terroso"},
New String() {"1313", "Argivai", "Póvoa de Varzim, Beiriz e Argivai"},
New String() {"1313", "Aver-o-Mar", "A Ver-o-Mar, Amorim e Terroso"},
New String() {"1313", "Beiriz", "Póvoa de Varzim, Beiriz e Argivai"},
New String() {"1313", "Navais", "Aguçadoura e Navais"},
New String() {"1313", "Póvoa de Varzim", "Póvoa de Varzim, Beiriz e Argivai"},
New String() {"1313", "Terroso", "A Ver-o-Mar, Amorim e Terroso"},
New String() {"1315", "Campo", "Campo e Sobrado"},
New String() {"1315", "Sobrado", "Campo e Sobrado"},
New String() {"1316", "Arcos", "Rio Mau e Arcos"},
New String() {"1316", "Canidelo", "Malta e Canidelo"},
New String() {"1316", "Fornelo", "Fornelo e Vairão"},
New String() {"1316", "Malta", "Malta e Canidelo"},
New String() {"1316", "Retorta", "Retorta e Tougues"},
New String() {"1316", "Rio Mau", "Rio Mau e Arcos"},
New String() {"1316", "Tougues", "Retorta e Tougues"},
New String() {"1316", "Vairão", "Fornelo e Vairão"},
New String() {"1317", "Crestuma", "Sandim, Olival, Lever e Crestuma"},
New String() {"1317", "Grijó", "Grijó e Sermonde"},
New String() {"1317", "Gulpilhares", "Gulpilhares e Valadares"},
New String() {"1317", "Lever", "Sandim, Olival, Lever e Crestuma"},
New String() {"1317", "Mafamude", "Mafamude e Vilar do Paraíso"},
New String() {"1317", "Olival", "Sandim, Olival, Lever e Crestuma"},
New String() {"1317", "Pedroso", "Pedroso e Seixezelo"},
New String() {"1317", "Perosinho", "Serzedo e Perosinho"},
New String() {"1317", "Sandim", "Sandim, Olival, Lever e Crestuma"},
New String() {"1317", "Santa Marinha", "Santa Marinha e São Pedro da Afurada"},
New String() {"1317", "São Pedro da Afurada", "Santa Marinha e São Pedro da Afurada"},
New String() {"1317", "Seixezelo", "Pedroso e Seixezelo"},
New String() {"1317", "Sermonde", "Grijó e Sermonde"},
New String() {"1317", "Serzedo", "Serzedo e Perosinho"},
New String() {"1317", "Valadares", "Gulpilhares e Valadares"},
New String() {"1317", "Vilar do Paraíso", "Mafamude e Vilar do Paraíso"},
New String() {"1318", "Alvarelhos", "Alvarelhos e Guidões"},
New String() {"1318", "Guidões", "Alvarelhos e Guidões"},
New String() {"1401", "São Facundo e Vale das Mós", "São Facundo e Vale de Mós"},
New String() {"1409", "Coruche", "Coruche, Fajarda e Erra"},
New String() {"1409", "Erra", "Coruche, Fajarda e Erra"},
New String() {"1409", "Fajarda", "Coruche, Fajarda e Erra"},
New String() {"1415", "Foros de Salvaterra", "Salvaterra de Magos e Foros de Salvaterra"},
New String() {"1415", "Glória do Ribatejo", "Glória do Ribatejo e Granho"},
New String() {"1415", "Granho", "Glória do Ribatejo e Granho"},
New String() {"1415", "Salvaterra de Magos", "Salvaterra de Magos e Foros de Salvaterra"},
New String() {"1416", "Cidade de Santarém", "União de Freguesias da cidade de Santarém"},
New String() {"1416", "São Vicente do Paul", "São Vicente do Paul e Vale de Figueira"},
New String() {"1416", "Vale de Figueira", "São Vicente do Paul e Vale de Figueira"},
New String() {"1418", "Junceira", "Serra e Junceira"},
New String() {"1418", "Serra", "Serra e Junceira"},
New String() {"1421", "Freixianda, Ribeira do Fárrio e Formigais", "Freixianda, Ribeira do Farrio e Formigais"},
New String() {"1421", "Casal dos Bernardos", "Rio de Couros e Casal dos Bernardos"},
New String() {"1421", "Cercal", "Matas e Cercal"},
New String() {"1421", "Gondemaria", "Gondemaria e Olival"},
New String() {"1421", "Matas", "Matas e Cercal"},
New String() {"1421", "Olival", "Gondemaria e Olival"},
New String() {"1421", "Rio de Couros", "Rio de Couros e Casal dos Bernardos"},
New String() {"1501", "Alcácer do Sal (Santa Maria do Castelo)", "Santa Maria do Castelo e Santiago e Santa Susana"},
New String() {"1501", "Alcácer do Sal (Santiago)", "Santa Maria do Castelo e Santiago e Santa Susana"},
New String() {"1501", "Santa Susana", "Santa Maria do Castelo e Santiago e Santa Susana"},
New String() {"1507", "Atalaia e Alto Estanqueiro-Jardia", "Atalaia e Alto-Estanqueiro-Jardia"},
New String() {"1509", "São Domingos", "São Domingos e Vale de Água"},
New String() {"1509", "Vale de Água", "São Domingos e Vale de Água"},
New String() {"1510", "Arrentela", "Seixal, Arrentela e Aldeia de Paio Pires"},
New String() {"1510", "Paio Pires", "Seixal, Arrentela e Aldeia de Paio Pires"},
New String() {"1510", "Seixal", "Seixal, Arrentela e Aldeia de Paio Pires"},
New String() {"1601", "Salvador, Vila Fonche e Parada", "São Salvador, Vila Fonche e Parada"},
New String() {"1607", "Gaifar", "Associação de freguesias do Vale do Neiva"},
New String() {"1607", "Sandiães", "Associação de freguesias do Vale do Neiva"},
New String() {"1607", "Vilar das Almas", "Associação de freguesias do Vale do Neiva"},
New String() {"1608", "Gondomil e Sanfins", "Gondomil e Safins"},
New String() {"1609", "Barroselas", "Barroselas e Carvoeiro"},
New String() {"1609", "Cardielos", "Cardielos e Serreleis"},
New String() {"1609", "Carvoeiro", "Barroselas e Carvoeiro"},
New String() {"1609", "Mazarefes", "Mazarefes e Vila Fria"},
New String() {"1609", "Serreleis", "Cardielos e Serreleis"},
New String() {"1609", "Vila Fria", "Mazarefes e Vila Fria"},
New String() {"1708", "Canelas", "Poiares e Canelas"},
New String() {"1708", "Poiares", "Poiares e Canelas"},
New String() {"1710", "Provesende, Gouvães Douro, S.Cristóvão Douro", "Provesende, Gouvães Douro e S. Cristóvão Douro"},
New String() {"1710", "São Martinho de Antas e Paradela de Guiães", "São Martinho de Anta e Paradela de Guiães"},
New String() {"1711", "Lobrigos (São João Baptista)", "Lobrigos (S. Miguel e S. João Baptista) e Sanhoane"},
New String() {"1711", "Lobrigos (São Miguel)", "Lobrigos (S. Miguel e S. João Baptista) e Sanhoane"},
New String() {"1711", "Sanhoane", "Lobrigos (S. Miguel e S. João Baptista) e Sanhoane"},
New String() {"1805", "Vila Nova de Souto d'El-Rei", "Vila Nova de Souto d' El-Rei"},
New String() {"1808", "Mortágua, Vale de Remígio, Cortegaça e Almaça", "Mortágua, Vale Remígio, Cortegaça e Almaça"},
New String() {"1811", "Vila Cova do Covelo/Mareco", "Vila Cova do Covelo e Mareco"},
New String() {"1820", "Dálvares", "Tarouca e Dálvares"},
New String() {"1820", "Gouviães", "Gouviães e Ucanha"},
New String() {"1820", "Tarouca", "Tarouca e Dálvares"},
New String() {"1820", "Ucanha", "Gouviães e Ucanha"},
New String() {"1821", "Barreiro de Besteiros", "Barreiro de Besteiros e Tourigo"},
New String() {"1821", "Mosteiro de Fráguas", "Vilar de Besteiros e Mosteiro de Fráguas"},
New String() {"1821", "Sabugosa", "São Miguel do Outeiro e Sabugosa"},
New String() {"1821", "São Miguel do Outeiro", "São Miguel do Outeiro e Sabugosa"},
New String() {"1821", "Tourigo", "Barreiro de Besteiros e Tourigo"},
New String() {"1821", "Vilar de Besteiros", "Vilar de Besteiros e Mosteiro de Fráguas"},
New String() {"1823", "Fail e Vila Chã de Sá", "Faíl e Vila Chã de Sá"},
New String() {"3101", "Calheta", "Calheta (R.A.Madeira)"},
New String() {"3107", "Tabua", "Tábua"},
New String() {"4401", "Guadalupe", "Guadalupe (R.A.Açores)"},
New String() {"4401", "Luz", "Luz (R.A.Açores)"},
New String() {"4401", "São Mateus", "Praia (São Mateus) (R.A.Açores)"},
New String() {"4401", "Santa Cruz da Graciosa", "Santa Cruz da Graciosa (R.A.Açores)"},
New String() {"4501", "Calheta", "Calheta (R.A.Açores)"},
New String() {"4501", "Norte Pequeno", "Norte Pequeno (R.A.Açores)"},
New String() {"4501", "Ribeira Seca", "Ribeira Seca (R.A.Açores)"},
New String() {"4501", "Santo Antão", "Santo Antão (R.A.Açores)"},
New String() {"4501", "Topo (Nossa Senhora do Rosário)", "Topo (Nossa Senhora do Rosário)(R.A.Açores)"},
New String() {"4502", "Manadas (Santa Bárbara)", "Manadas (Santa Bárbara)(R.A.Açores)"},
New String() {"4502", "Norte Grande (Neves)", "Norte Grande (Neves) (R.A.Açores)"},
New String() {"4502", "Rosais", "Rosais (R.A.Açores)"},
New String() {"4502", "Santo Amaro", "Santo Amaro (R.A.Açores)"},
New String() {"4502", "Urzelina (São Mateus)", "Urzelina (São Mateus) (R.A.Açores)"},
New String() {"4502", "Velas (São Jorge)", "Velas (São Jorge) (R.A.Açores)"}
                                                        }

        Public Overrides Function Version() As String
            Return "2013.472"
        End Function

        ''' <summary>
        ''' IUpdateBD entry point. It does no work itself and hands pkEscola straight to the
        ''' inherited MotherRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Runs up to two guard queries and then one UPDATE per Correspondencias row. Each
        ''' statement is sent as a separate call, so every rename stands on its own and the renames
        ''' do not depend on each other succeeding.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' GROUP BY PK_Versao returns one row per distinct key, so a version recorded more than
            ' once still comes back as present. Only whether any row returns matters, not how
            ' many.
            Dim consulta As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
            ' The version string is bound as a typed parameter rather than joined into the SQL
            ' text, so its content cannot change the shape of the query.
            Dim dt As DataTable = SQL.Q(BdItem.Pessoal, consulta, SQL.Parameter(Of String)("Version", Me.Version()))
            ' Any matching Versao row means this version is already recorded, so the method leaves
            ' before reading or writing FreguesiasSIOE. With zero rows it carries on to the next
            ' check.
            If dt.Rows.Count > 0 Then Exit Sub

            ' Counts only rows that are not soft-deleted (DeletedOn IS NULL). This is the same
            ' filter the UPDATE applies, so the count matches the set of rows the loop could
            ' touch.
            consulta = "SELECT COUNT(*) FROM FreguesiasSIOE WHERE (DeletedOn IS NULL)"
            ' COUNT(*) always yields exactly one row, even on an empty table, so Rows(0)(0)
            ' exists. The Object value is assigned to Integer by implicit conversion, which relies
            ' on the project allowing late conversions.
            Dim temFreguesias As Integer = SQL.Q(BdItem.Pessoal, consulta, SQL.EmptyParam).Rows(0)(0)
            ' With no active rows every UPDATE would match nothing. Leaving here saves one
            ' database round trip per table row. For example, a database that has never loaded any
            ' FreguesiasSIOE rows stops at this line.
            If temFreguesias = 0 Then Exit Sub

            ' Uses UPDATE with a FROM and INNER JOIN so the row's own Freguesia text and its
            ' linked ME_Freguesias code are tested together. Rows whose IdFreguesia has no
            ' matching PK_MEFreguesia are never changed. ModifiedOn takes the server clock.
            ' Because Freguesia must equal the old name, a second run skips renamed rows. The
            ' exception is where old and new differ only in ways the column collation ignores,
            ' such as São Cristóvão and São Cristovão under an accent-insensitive collation; that
            ' row matches again and is rewritten with the same text and a new ModifiedOn.
            consulta = "UPDATE s SET s.Freguesia = @Nova, s.ModifiedOn = GETDATE(), s.ModifiedBy = @Log " +
                    "FROM FreguesiasSIOE s INNER JOIN ME_Freguesias f ON (f.PK_MEFreguesia = s.IdFreguesia) " +
                    "WHERE (s.DeletedOn IS NULL) AND (s.Freguesia = @Antiga) AND (LEFT(f.CodFreg, 4) = @Concelho)"

            ' Rows run in array order, and each UPDATE sees the effects of the ones before it. If
            ' one row's new name ever equalled the old name of a later row with the same prefix, a
            ' record would be renamed twice, so order matters when rows are added. Trace of the
            ' first row: records linked to a CodFreg starting 0101 whose Freguesia is Agadão
            ' become Belazaima do Chão, Castanheira do Vouga e Agadão. An Agadão record under any
            ' other prefix is left unchanged.
            For Each cor In Correspondencias
                ' The SQL text is reused and only the parameters change per row. @Concelho takes
                ' cor(0), @Antiga takes cor(1), @Nova takes cor(2), and @Log is the same for every
                ' row. The return value of SQL.X is not read, so an entry that matches no records
                ' passes without any signal, and so does one that matches many.
                SQL.X(BdItem.Pessoal, consulta, SQL.Parameter(Of String)("Concelho", cor(0)),
                      SQL.Parameter(Of String)("Antiga", cor(1)),
                      SQL.Parameter(Of String)("Nova", cor(2)),
                      SQL.Parameter(Of String)("Log", _LogVersao))

            Next
        End Sub

    End Class

End Namespace
