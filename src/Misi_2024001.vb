Imports InovarMais

Namespace LorroTix
''' <summary>
''' This update renames and adds reference rows in the MISI lookup tables: clusters, schools,
''' nationalities, parishes, subjects and courses. The work is done through IUpdateBD and the
''' MisiHelper base.
''' </summary>
Friend Class Misi_2024001
    Inherits MisiHelper
    Implements IUpdateBD


    ''' <summary>
    ''' This names the database the update targets. The SQL in ChildRun uses the same
    ''' Core.Shared.BdItem.Bd directly.
    ''' </summary>
    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            ' The getter reads the shared Core.Shared.BdItem.Bd each time it is called and stores
            ' nothing in the instance, so it returns whatever that shared member holds at the
            ' moment of the call. Each Core.SQL.X call in ChildRun passes the same shared
            ' expression itself instead of reading this property. Pointing the update at another
            ' database therefore means changing both this getter and every Core.SQL.X call.
            ' Otherwise the interface would report one target while the batches run against
            ' another.
            Return Core.Shared.BdItem.Bd
        End Get
    End Property

    ''' <summary>
    ''' The version text follows the class name, Misi_2024001 → "2024.001". Keep the two in step
    ''' when copying this class for another update.
    ''' </summary>
    Public Overrides Function Version() As String
        ' The version is a fixed literal, so every instance and every call returns the same text.
        ' It is a string of a four-digit part, a dot, and a three-digit part padded with leading
        ' zeros. As text the padding is kept, whereas a numeric type would turn "001" into 1. If
        ' versions are ever compared as strings, the fixed widths keep text order in step with
        ' numeric order. For example, "2024.009" sorts before "2024.010". The zero padding must be
        ' kept when writing the next number.
        Return "2024.001"
    End Function

    ''' <summary>
    ''' This is a fixed creation stamp for the update, not the time it runs. It returns the same
    ''' value on every call.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' The Date constructor takes year, month, day, hour, minute and second in that order.
            ' Months count from 1, so the second argument names the calendar month directly. No
            ' DateTimeKind is passed, so the value has Kind Unspecified. Comparing it with a local
            ' or UTC value uses the raw ticks, with no time-zone conversion. A new Date is built
            ' on each call. Because Date is a value type, every result compares equal to every
            ' other. Callers can rely on it as a stable key for this update.
            Return New Date(2024, 2, 22, 15, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' This is the IUpdateBD entry point. It passes the school key to the inherited MotherRun.
    ''' </summary>
    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        ' pkEscola is handed on unchanged. The Overloads modifier makes this Run sit beside any
        ' base member of the same name instead of replacing it. No member shown in this class
        ' calls ChildRun directly, so the SQL batches are reached only through the inherited
        ' MotherRun. ChildRun itself opens no transaction around its Core.SQL.X calls and sends
        ' the batches one after another. If one call stops partway, the earlier batches have
        ' already been sent. The unchecked inserts in the later batches would then add rows again
        ' on a rerun.
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The statements below carry no school filter. The shared reference tables change the same way
    ''' whatever pkEscola is passed. The batches run one after another in the order written.
    ''' Clusters are renamed before the schools that point at them, and the school inserts come
    ''' before the parish and subject changes.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)


        ' This is the first of several independent batches, each sent through its own Core.SQL.X
        ' call with no parameters. Cluster codes are compared as quoted strings. A doubled
        ' apostrophe inside a SQL literal stores one apostrophe, so 'Vale d''Este' is saved as
        ' Vale d'Este. Only Nome_Agrupamento changes. A code with no matching row updates nothing
        ' and raises no error. Repeating the batch leaves the table as it was after the first run.
        Core.SQL.X(Core.Shared.BdItem.Bd, "-- update agrupamentos
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas de S. Bento, Vizela' where cod_agrupamento = '100377';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas João Maria Botas Carriço, Monforte' where cod_agrupamento = '135290';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Professora Piedade Matoso, Aljezur' where cod_agrupamento = '145051';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Terras do Ave, Vila Nova de Famalicão' where cod_agrupamento = '150629';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Carmen Miranda, Marco de Canaveses' where cod_agrupamento = '150836';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Teixeira de Pascoaes, Amarante' where cod_agrupamento = '151099';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Guerra Junqueiro, Freixo de Espada à Cinta' where cod_agrupamento = '151208';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas de Vale d''Este, Barcelos' where cod_agrupamento = '151257';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Carolina Michaëlis, Porto' where cod_agrupamento = '152183';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas de Vila d''Este, Vila Nova de Gaia' where cod_agrupamento = '152493';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Joaquim de Araújo, Guilhufe, Penafiel' where cod_agrupamento = '152559';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas do Concelho de Caminha' where cod_agrupamento = '152596';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Maria do Carmo Serrote, Sesimbra' where cod_agrupamento = '170094';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Salgueiro Maia - Fazendas de Almeirim, Almeirim' where cod_agrupamento = '170240';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Nun''Álvares, Seixal' where cod_agrupamento = '170859';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas da Baixa da Banheira, Vale da Amoreira, Sybenia' where cod_agrupamento = '170902';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Aqua Alba, Agualva, Sintra' where cod_agrupamento = '171219';
update Agrupamentos_MISI set Nome_Agrupamento = 'Agrupamento de Escolas Mães d''Água, Amadora' where cod_agrupamento = '172303';

", Core.SQL.EmptyParam)

        ' Every statement rewrites Nome, Agrup_ID and sede together. The earlier values of those
        ' three columns are replaced whatever they were, and other columns stay untouched.
        ' Agrup_ID and Cod_Escola are quoted strings, not numbers. Inside the VB literal, ""
        ' yields one double quote, so 806769 is stored with the words Centro Escolar da Luz
        ' wrapped in double quotes. SQL apostrophes are doubled ('') only where a straight quote
        ' is used. The typographic ’ in names such as Vila d’Este needs no escaping. Where sede is
        ' 'S', Agrup_ID points at a cluster renamed in the previous step. For example, 310190 gets
        ' 170859, the Nun'Álvares cluster, so school and cluster names stay aligned. A Cod_Escola
        ' with no row is skipped silently. It does not turn into an insert.
        Core.SQL.X(Core.Shared.BdItem.Bd, "-- update escolas
update Escolas_MISI set Nome = 'Jardim de Infância de Chavão, Barcelos', Agrup_ID = '151257', sede = 'N' where Cod_Escola = '201406';
update Escolas_MISI set Nome = 'Escola Básica Anselmo dos Santos Ferreira, Góis', Agrup_ID = '160192', sede = 'N' where Cod_Escola = '203051';
update Escolas_MISI set Nome = 'Jardim de Infância de Burgau, Vila do Bispo', Agrup_ID = '145282', sede = 'N' where Cod_Escola = '209235';
update Escolas_MISI set Nome = 'Jardim de Infância de Cabrela, Montemor-o-Novo', Agrup_ID = '135586', sede = 'N' where Cod_Escola = '209867';
update Escolas_MISI set Nome = 'Escola Básica de Termas do Carvalhal, Castro Daire', Agrup_ID = '161718', sede = 'N' where Cod_Escola = '212386';
update Escolas_MISI set Nome = 'Jardim de Infância de Bastuço - Santo Estêvão, Barcelos', Agrup_ID = '150253', sede = 'N' where Cod_Escola = '212994';
update Escolas_MISI set Nome = 'Escola Básica de Erra, Coruche', Agrup_ID = '170367', sede = 'N' where Cod_Escola = '220218';
update Escolas_MISI set Nome = 'Escola Básica Ria Formosa, Faro', Agrup_ID = '145099', sede = 'N' where Cod_Escola = '221636';
update Escolas_MISI set Nome = 'Escola Básica Vale de Carneiros, Faro', Agrup_ID = '145567', sede = 'N' where Cod_Escola = '221648';
update Escolas_MISI set Nome = 'Escola Básica n.º 2 de Fonte Santa, Loulé', Agrup_ID = '145336', sede = 'N' where Cod_Escola = '223270';
update Escolas_MISI set Nome = 'Jardim de Infância de Igreja, Banho e Carvalhosa, Marco de Canaveses', Agrup_ID = '150745', sede = 'N' where Cod_Escola = '227493';
update Escolas_MISI set Nome = 'Jardim de Infância de Ilha do Ancão, Faro', Agrup_ID = '145105', sede = 'N' where Cod_Escola = '227961';
update Escolas_MISI set Nome = 'Jardim de Infância de Fonte Coberta, Landeiro, Barcelos', Agrup_ID = '151257', sede = 'N' where Cod_Escola = '229301';
update Escolas_MISI set Nome = 'Escola Básica de Loureiro de Silgueiros, Viseu', Agrup_ID = '161860', sede = 'N' where Cod_Escola = '230261';
update Escolas_MISI set Nome = 'Jardim de Infância de Meruge, Oliveira do Hospital', Agrup_ID = '162000', sede = 'N' where Cod_Escola = '232683';
update Escolas_MISI set Nome = 'Jardim de Infância de Miragaia, Lourinhã', Agrup_ID = '121393', sede = 'N' where Cod_Escola = '233031';
update Escolas_MISI set Nome = 'Jardim de Infância de Mondrões, Vila Real', Agrup_ID = '152869', sede = 'N' where Cod_Escola = '233602';
update Escolas_MISI set Nome = 'Escola Básica Maria de Lourdes Pintasilgo, Abrantes', Agrup_ID = '170320', sede = 'N' where Cod_Escola = '236196';
update Escolas_MISI set Nome = 'Escola Básica de Coina, Barreiro', Agrup_ID = '121216', sede = 'N' where Cod_Escola = '237917';
update Escolas_MISI set Nome = 'Jardim de Infância de Minhotães, Barcelos', Agrup_ID = '151257', sede = 'N' where Cod_Escola = '238107';
update Escolas_MISI set Nome = 'Jardim de Infância de Estalagem, Vila Nova de Famalicão', Agrup_ID = '150800', sede = 'N' where Cod_Escola = '238351';
update Escolas_MISI set Nome = 'Escola Básica de Salvador do Monte, Amarante', Agrup_ID = '151099', sede = 'N' where Cod_Escola = '239410';
update Escolas_MISI set Nome = 'Escola Básica n.º 1 de Vila d’Este, Vila Nova de Gaia', Agrup_ID = '152493', sede = 'N' where Cod_Escola = '243048';
update Escolas_MISI set Nome = 'Escola Básica do Cobre, Brivoza', Agrup_ID = '172443', sede = 'N' where Cod_Escola = '244776';
update Escolas_MISI set Nome = 'Jardim de Infância Raquel Gameiro, Venteira, Amadora', Agrup_ID = '171451', sede = 'N' where Cod_Escola = '249671';
update Escolas_MISI set Nome = 'Escola Básica Professora Manuela Fonseca, Barreiro', Agrup_ID = '170148', sede = 'N' where Cod_Escola = '250545';
update Escolas_MISI set Nome = 'Escola Básica Senador Sousa Fernandes, Vila Nova de Famalicão', Agrup_ID = '151075', sede = 'N' where Cod_Escola = '251884';
update Escolas_MISI set Nome = 'Escola Básica Viscondessa dos Olivais, Lisboa', Agrup_ID = '171682', sede = 'N' where Cod_Escola = '252130';
update Escolas_MISI set Nome = 'Escola Básica de São José, Brivoza', Agrup_ID = '172273', sede = 'N' where Cod_Escola = '252360';
update Escolas_MISI set Nome = 'Jardim de Infância de Coucinheiro, Braga', Agrup_ID = '150241', sede = 'N' where Cod_Escola = '253030';
update Escolas_MISI set Nome = 'Escola Básica Joaquim de Oliveira Marques, Penacova', Agrup_ID = '161901', sede = 'N' where Cod_Escola = '255440';
update Escolas_MISI set Nome = 'Escola Básica de Lobão da Beira, Tondela', Agrup_ID = '161822', sede = 'N' where Cod_Escola = '255634';
update Escolas_MISI set Nome = 'Jardim de Infância de Carregal, Ovar', Agrup_ID = '161056', sede = 'N' where Cod_Escola = '257564';
update Escolas_MISI set Nome = 'Jardim de Infância de Oliveira de Reguengo, Castelo de Paiva', Agrup_ID = '151312', sede = 'N' where Cod_Escola = '260216';
update Escolas_MISI set Nome = 'Jardim de Infância de Parada de Cunhos, Vila Real', Agrup_ID = '152869', sede = 'N' where Cod_Escola = '261750';
update Escolas_MISI set Nome = 'Escola Básica de Passos de Silgueiros, Viseu', Agrup_ID = '161860', sede = 'N' where Cod_Escola = '262560';
update Escolas_MISI set Nome = 'Escola Básica Professor José Mariano Gago, Pechão, Olhão', Agrup_ID = '145191', sede = 'N' where Cod_Escola = '262985';
update Escolas_MISI set Nome = 'Escola Básica de Reigada, Figueira de Castelo Rodrigo', Agrup_ID = '160714', sede = 'N' where Cod_Escola = '268938';
update Escolas_MISI set Nome = 'Jardim de Infância de Roupeire, Airão - São João, Guimarães', Agrup_ID = '150812', sede = 'N' where Cod_Escola = '270246';
update Escolas_MISI set Nome = 'Escola Básica de São Martinho de Orgens, Viseu', Agrup_ID = '161858', sede = 'N' where Cod_Escola = '271494';
update Escolas_MISI set Nome = 'Jardim de Infância de Santo Amaro, Sousel', Agrup_ID = '135331', sede = 'N' where Cod_Escola = '277150';
update Escolas_MISI set Nome = 'Escola Básica de Tinalhas, Castelo Branco', Agrup_ID = '160763', sede = 'N' where Cod_Escola = '278245';
update Escolas_MISI set Nome = 'Escola Básica Carlos Bernardes, Torres Vedras', Agrup_ID = '171517', sede = 'N' where Cod_Escola = '279614';
update Escolas_MISI set Nome = 'Escola Básica de Vales do Rio, Covilhã', Agrup_ID = '162036', sede = 'N' where Cod_Escola = '281682';
update Escolas_MISI set Nome = 'Escola Básica de Vermiosa, Figueira de Castelo Rodrigo', Agrup_ID = '160714', sede = 'N' where Cod_Escola = '282765';
update Escolas_MISI set Nome = 'Jardim de Infância de Vila Marim, Vila Real', Agrup_ID = '152869', sede = 'N' where Cod_Escola = '283794';
update Escolas_MISI set Nome = 'Jardim de Infância da Várzea, Santarém', Agrup_ID = '170562', sede = 'N' where Cod_Escola = '285651';
update Escolas_MISI set Nome = 'Escola Básica do Chafariz d’El-Rei, Évora', Agrup_ID = '135549', sede = 'N' where Cod_Escola = '286400';
update Escolas_MISI set Nome = 'Escola Básica da Telha Nova, Barreiro', Agrup_ID = '120340', sede = 'N' where Cod_Escola = '288512';
update Escolas_MISI set Nome = 'Jardim de Infância de Lagoa, Vila Nova de Famalicão', Agrup_ID = '151762', sede = 'N' where Cod_Escola = '293430';
update Escolas_MISI set Nome = 'Escola Básica de Santo António da Charneca, Barreiro', Agrup_ID = '121216', sede = 'N' where Cod_Escola = '293933';
update Escolas_MISI set Nome = 'Escola Básica Mina do Espadanal, Rio Maior', Agrup_ID = '170513', sede = 'N' where Cod_Escola = '294627';
update Escolas_MISI set Nome = 'Escola Básica Latino Coelho, Rio Maior', Agrup_ID = '170501', sede = 'N' where Cod_Escola = '294639';
update Escolas_MISI set Nome = 'Escola Básica António Lopes, Póvoa de Lanhoso', Agrup_ID = '150320', sede = 'N' where Cod_Escola = '294664';
update Escolas_MISI set Nome = 'Escola Básica de Azagães, Carregosa, Oliveira de Azeméis', Agrup_ID = '151348', sede = 'N' where Cod_Escola = '294809';
update Escolas_MISI set Nome = 'Escola Básica de Vilar do Torno e Alentém, Lousada', Agrup_ID = '151464', sede = 'N' where Cod_Escola = '294913';
update Escolas_MISI set Nome = 'Escola Básica Fernão de Magalhães, Sabrosa', Agrup_ID = '152808', sede = 'N' where Cod_Escola = '295000';
update Escolas_MISI set Nome = 'Escola Básica de Celorico de Basto', Agrup_ID = '151737', sede = 'N' where Cod_Escola = '295085';
update Escolas_MISI set Nome = 'Escola Básica de Idães, Felgueiras', Agrup_ID = '151440', sede = 'N' where Cod_Escola = '295310';
update Escolas_MISI set Nome = 'Escola Básica Cónego Dr. Clementino de Brito Pinto, Almancil, Loulé', Agrup_ID = '145142', sede = 'N' where Cod_Escola = '295360';
update Escolas_MISI set Nome = 'Escola Básica Ribeira de Pena', Agrup_ID = '152791', sede = 'N' where Cod_Escola = '295383';
update Escolas_MISI set Nome = 'Escola Básica de Castanheira de Pêra', Agrup_ID = '160544', sede = 'N' where Cod_Escola = '295607';
update Escolas_MISI set Nome = 'Escola Básica Pintora Maluda, Lisboa', Agrup_ID = '171736', sede = 'N' where Cod_Escola = '295668';
update Escolas_MISI set Nome = 'Escola Básica Dr. Afonso Abrantes, Mortágua', Agrup_ID = '161743', sede = 'N' where Cod_Escola = '295980';
update Escolas_MISI set Nome = 'Escola Básica de Ponte, Guimarães', Agrup_ID = '151051', sede = 'N' where Cod_Escola = '296120';
update Escolas_MISI set Nome = 'Escola Básica n.º 1 de Ribeirão, Vila Nova de Famalicão', Agrup_ID = '150630', sede = 'N' where Cod_Escola = '296144';
update Escolas_MISI set Nome = 'Escola Básica de Porto Salvo, Oeiras', Agrup_ID = '121617', sede = 'N' where Cod_Escola = '296211';
update Escolas_MISI set Nome = 'Escola Básica de Queirã, Vouzela', Agrup_ID = '160532', sede = 'N' where Cod_Escola = '296223';
update Escolas_MISI set Nome = 'Escola Básica de Santão, Felgueiras', Agrup_ID = '151506', sede = 'N' where Cod_Escola = '296259';
update Escolas_MISI set Nome = 'Escola Básica de Louro/Mouquim, Vila Nova de Famalicão', Agrup_ID = '151075', sede = 'N' where Cod_Escola = '296533';
update Escolas_MISI set Nome = 'Escola Básica n.º 1 do Bombarral', Agrup_ID = '171347', sede = 'N' where Cod_Escola = '296855';
update Escolas_MISI set Nome = 'Escola Básica de Santo António, Fráguas, Rio Maior', Agrup_ID = '170501', sede = 'N' where Cod_Escola = '297150';
update Escolas_MISI set Nome = 'Escola Básica de Santa Clara, Lisboa', Agrup_ID = '172339', sede = 'N' where Cod_Escola = '297161';
update Escolas_MISI set Nome = 'Escola Básica Nun’Álvares, Arrentela, Seixal', Agrup_ID = '170859', sede = 'S' where Cod_Escola = '310190';
update Escolas_MISI set Nome = 'Escola Básica Prof. Pedro d’Orey da Cunha, Damaia, Amadora', Agrup_ID = '171669', sede = 'S' where Cod_Escola = '310220';
update Escolas_MISI set Nome = 'Escola Básica Maria do Carmo Serrote, Sesimbra', Agrup_ID = '170094', sede = 'S' where Cod_Escola = '330334';
update Escolas_MISI set Nome = 'Escola Básica e Secundária Carlos Gargaté, Charneca de Caparica, Almada', Agrup_ID = '172327', sede = 'S' where Cod_Escola = '330346';
update Escolas_MISI set Nome = 'Escola Básica Maria Keil, Loures', Agrup_ID = '172108', sede = 'S' where Cod_Escola = '330371';
update Escolas_MISI set Nome = 'Escola Básica Terras do Ave, Vila Nova de Famalicão', Agrup_ID = '150629', sede = 'S' where Cod_Escola = '330401';
update Escolas_MISI set Nome = 'Escola Básica João Maria Botas Carriço, Monforte', Agrup_ID = '135290', sede = 'S' where Cod_Escola = '330619';
update Escolas_MISI set Nome = 'Escola Básica Professora Piedade Matoso, Aljezur', Agrup_ID = '145051', sede = 'S' where Cod_Escola = '330905';
update Escolas_MISI set Nome = 'Escola Básica Teixeira de Pascoaes, Amarante', Agrup_ID = '151099', sede = 'S' where Cod_Escola = '340182';
update Escolas_MISI set Nome = 'Escola Básica Dr. Flávio Gonçalves, Póvoa de Varzim', Agrup_ID = '152249', sede = 'S' where Cod_Escola = '341150';
update Escolas_MISI set Nome = 'Escola Básica Gaspar Campello, Torres Vedras', Agrup_ID = '170987', sede = 'N' where Cod_Escola = '341630';
update Escolas_MISI set Nome = 'Escola Básica Professor Marnoco e Sousa, Lousada', Agrup_ID = '151518', sede = 'N' where Cod_Escola = '341990';
update Escolas_MISI set Nome = 'Escola Básica Carmen Miranda, Marco de Canaveses', Agrup_ID = '150836', sede = 'S' where Cod_Escola = '342099';
update Escolas_MISI set Nome = 'Escola Básica de Vila d’Este, Vilar de Andorinho, Vila Nova de Gaia', Agrup_ID = '152493', sede = 'S' where Cod_Escola = '343390';
update Escolas_MISI set Nome = 'Escola Básica Professor Fernando Martins, Gafanha da Nazaré, Ílhavo', Agrup_ID = '160982', sede = 'N' where Cod_Escola = '343572';
update Escolas_MISI set Nome = 'Escola Básica e Secundária Vale d’Este, Viatodos, Barcelos', Agrup_ID = '151257', sede = 'S' where Cod_Escola = '343687';
update Escolas_MISI set Nome = 'Escola Básica Salgueiro Maia - Fazendas de Almeirim, Almeirim', Agrup_ID = '170240', sede = 'S' where Cod_Escola = '343882';
update Escolas_MISI set Nome = 'Escola Básica Professor Abílio Madeira Martins, Minde, Alcanena', Agrup_ID = '172390', sede = 'N' where Cod_Escola = '343894';
update Escolas_MISI set Nome = 'Escola Básica e Secundária do Alto dos Moinhos, Terrugem, Sintra', Agrup_ID = '170720', sede = 'S' where Cod_Escola = '344564';
update Escolas_MISI set Nome = 'Escola Básica e Secundária Helena Cidade Moura, Alcabideche, Brivoza', Agrup_ID = '170677', sede = 'N' where Cod_Escola = '344680';
update Escolas_MISI set Nome = 'Escola Básica e Secundária de Caminha', Agrup_ID = '152596', sede = 'S' where Cod_Escola = '345714';
update Escolas_MISI set Nome = 'Escola Básica e Secundária Alfredo da Silva, Albarraque, Sintra', Agrup_ID = '171578', sede = 'S' where Cod_Escola = '346720';
update Escolas_MISI set Nome = 'Escola Básica e Secundária de S. Bento, Vizela', Agrup_ID = '100377', sede = 'S' where Cod_Escola = '346822';
update Escolas_MISI set Nome = 'Escola Secundária D. António Taipa, Freamunde, Paços de Ferreira', Agrup_ID = '150769', sede = 'S' where Cod_Escola = '346913';
update Escolas_MISI set Nome = 'Escola Básica e Secundária Dr. Machado de Matos, Felgueiras', Agrup_ID = '151490', sede = 'S' where Cod_Escola = '346925';
update Escolas_MISI set Nome = 'Escola Básica e Secundária Carolina Michaëlis, Porto', Agrup_ID = '152183', sede = 'S' where Cod_Escola = '401134';
update Escolas_MISI set Nome = 'Escola Básica e Secundária Públia Hortênsia de Castro, Vila Viçosa', Agrup_ID = '135483', sede = 'S' where Cod_Escola = '401900';
update Escolas_MISI set Nome = 'Escola Básica e Secundária de Mães d’Água, Falagueira, Amadora', Agrup_ID = '172303', sede = 'S' where Cod_Escola = '403477';
update Escolas_MISI set Nome = 'Escola Básica e Secundária de Figueiró dos Vinhos', Agrup_ID = '160623', sede = 'S' where Cod_Escola = '403581';
update Escolas_MISI set Nome = 'Escola Profissional Agrícola Eng. Silva Nunes, Molares, Celorico de Basto', Agrup_ID = '', sede = 'N' where Cod_Escola = '404070';
update Escolas_MISI set Nome = 'Escola Básica de Atouguia, Ourém', Agrup_ID = '170057', sede = 'N' where Cod_Escola = '603429';
update Escolas_MISI set Nome = 'Jardim de Infância da Espinheira, Penacova', Agrup_ID = '161901', sede = 'N' where Cod_Escola = '610471';
update Escolas_MISI set Nome = 'Jardim de Infância de Meãs do Campo, Montemor-o-Velho', Agrup_ID = '161433', sede = 'N' where Cod_Escola = '620336';
update Escolas_MISI set Nome = 'Jardim de Infância de Riba d’Aves, Leiria', Agrup_ID = '160556', sede = 'N' where Cod_Escola = '627707';
update Escolas_MISI set Nome = 'Jardim de Infância de Santa Catarina da Serra, Leiria', Agrup_ID = '160313', sede = 'N' where Cod_Escola = '629200';
update Escolas_MISI set Nome = 'Escola Básica dos Soutos, Caranguejeira, Leiria', Agrup_ID = '160313', sede = 'N' where Cod_Escola = '631840';
update Escolas_MISI set Nome = 'Jardim de Infância de Atães, Gondomar', Agrup_ID = '151993', sede = 'N' where Cod_Escola = '645590';
update Escolas_MISI set Nome = 'Escola Básica de Orjariça, Torres Vedras', Agrup_ID = '170987', sede = 'N' where Cod_Escola = '645692';
update Escolas_MISI set Nome = 'Escola Portuguesa de Moçambique - Centro de Ensino e Língua Portuguesa', Agrup_ID = '', sede = 'N' where Cod_Escola = '730001';
update Escolas_MISI set Nome = 'Escola Portuguesa Ruy Cinatti - Centro de Ensino e Língua Portuguesa', Agrup_ID = '', sede = 'N' where Cod_Escola = '730004';
update Escolas_MISI set Nome = 'EPEI de Trigaches, Beja', Agrup_ID = '135021', sede = 'N' where Cod_Escola = '801269';
update Escolas_MISI set Nome = 'Jardim de Infância de São Bartolomeu da Serra, Santiago do Cacém', Agrup_ID = '135501', sede = 'N' where Cod_Escola = '801276';
update Escolas_MISI set Nome = 'Jardim de Infância do Roncão, Santiago do Cacém', Agrup_ID = '135501', sede = 'N' where Cod_Escola = '801284';
update Escolas_MISI set Nome = 'Escola Básica ""Centro Escolar da Luz"", Lagos', Agrup_ID = '145415', sede = 'N' where Cod_Escola = '806769';
", Core.SQL.EmptyParam)
        ' Each new school is a separate INSERT that lists its six columns explicitly. Every new
        ' school starts with Sede = 'N' and Encerrado = 0. Freguesia holds a six-digit parish code
        ' string with its leading zero, e.g. '080500', so it must stay quoted. No statement checks
        ' for an existing Cod_Escola. Running the batch again adds the rows a second time or fails
        ' on a key, depending on the table. Two schools, 806866 and 806869, share parish '111600'.
        Core.SQL.X(Core.Shared.BdItem.Bd, "-- cria escolas

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('806943', '135331', 'Jardim de Infância de Casa Branca, Sousel', 'N', '121500', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('802312', '145105', 'Escola Básica n.º 2 de Montenegro, Faro', 'N', '080500', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('806927', '145178', 'Escola Básica n.º 2 de Hortas de Santo António, Loulé', 'N', '080800', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('806900', '145324', 'Jardim de Infância de Cachopo, Tavira', 'N', '081400', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('203385', '145440', 'Escola Básica de Ameixial, Loulé', 'N', '080800', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('625905', '145490', 'Escola Básica n.º 5 de Portimão', 'N', '081100', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('806871', '151312', 'Escola Básica de Castelo de Paiva', 'N', '010600', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('237115', '161354', 'Escola Básica de Bom Sucesso, Figueira da Foz', 'N', '060500', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('806885', '170835', 'Jardim de Infância de Corroios, Seixal', 'N', '151000', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('806866', '171086', 'Jardim de Infância Alzira Beatriz Pacheco, Póvoa de Santo Adrião, Odivelas', 'N', '111600', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('806877', '160568', 'Escola Básica Frei Gil, Bustos, Oliveira do Bairro', 'N', '011400', 0);

insert into escolas_misi
([Cod_Escola],[Agrup_ID],[Nome],[Sede],[Freguesia],[Encerrado])
values
('806869', '171992', 'Escola Básica do Mosteiro, Odivelas', 'N', '111600', 0);
", Core.SQL.EmptyParam)


        ' The sigla literals mostly end in a blank ('AI ') while 'RS' and 'OE' do not. SQL Server
        ' pads the shorter operand with spaces before an = comparison on character data, so 'RS'
        ' and 'RS ' match the same rows. The trailing blank therefore neither adds nor drops
        ' matches. Only the nacionalidade text is changed. The sigla key itself is left as stored.
        ' A sigla with no row updates nothing and raises no error.
        Core.SQL.X(Core.Shared.BdItem.Bd, "-- nacionalidades
update nacionalidade_misi set nacionalidade = 'Anguila' where sigla = 'AI ';
update nacionalidade_misi set nacionalidade = 'Antártida' where sigla = 'AQ ';
update nacionalidade_misi set nacionalidade = 'Antígua e Barbuda' where sigla = 'AG ';
update nacionalidade_misi set nacionalidade = 'Azerbaijão' where sigla = 'AZ ';
update nacionalidade_misi set nacionalidade = 'Baamas' where sigla = 'BS ';
update nacionalidade_misi set nacionalidade = 'Bangladeche' where sigla = 'BD ';
update nacionalidade_misi set nacionalidade = 'Barém' where sigla = 'BH ';
update nacionalidade_misi set nacionalidade = 'Benim' where sigla = 'BJ ';
update nacionalidade_misi set nacionalidade = 'Bermudas' where sigla = 'BM ';
update nacionalidade_misi set nacionalidade = 'Bolívia (Estado Plurinacional da)' where sigla = 'BO ';
update nacionalidade_misi set nacionalidade = 'Botsuana' where sigla = 'BW ';
update nacionalidade_misi set nacionalidade = 'Brunei Darussalam' where sigla = 'BN ';
update nacionalidade_misi set nacionalidade = 'Burquina Faso' where sigla = 'BF ';
update nacionalidade_misi set nacionalidade = 'Camboja' where sigla = 'KH ';
update nacionalidade_misi set nacionalidade = 'Catar' where sigla = 'QA ';
update nacionalidade_misi set nacionalidade = 'Chéquia' where sigla = 'CZ ';
update nacionalidade_misi set nacionalidade = 'Congo (República Democrática do)' where sigla = 'CD ';
update nacionalidade_misi set nacionalidade = 'Coreia (República da)' where sigla = 'KR ';
update nacionalidade_misi set nacionalidade = 'Coreia (República Popular Democrática da)' where sigla = 'KP ';
update nacionalidade_misi set nacionalidade = 'Domínica' where sigla = 'DM ';
update nacionalidade_misi set nacionalidade = 'Egito' where sigla = 'EG ';
update nacionalidade_misi set nacionalidade = 'Emirados Árabes Unidos' where sigla = 'AE ';
update nacionalidade_misi set nacionalidade = 'Essuatíni' where sigla = 'SZ ';
update nacionalidade_misi set nacionalidade = 'Federação da Rússia' where sigla = 'RU ';
update nacionalidade_misi set nacionalidade = 'Granada' where sigla = 'GD ';
update nacionalidade_misi set nacionalidade = 'Guame' where sigla = 'GU ';
update nacionalidade_misi set nacionalidade = 'Guiné' where sigla = 'GN ';
update nacionalidade_misi set nacionalidade = 'Ilha Bouvet' where sigla = 'BV ';
update nacionalidade_misi set nacionalidade = 'Ilha do Natal' where sigla = 'CX ';
update nacionalidade_misi set nacionalidade = 'Ilha Heard e Ilhas McDonald' where sigla = 'HM ';
update nacionalidade_misi set nacionalidade = 'Ilha Norfolk' where sigla = 'NF ';
update nacionalidade_misi set nacionalidade = 'Ilhas Alanda' where sigla = 'AX ';
update nacionalidade_misi set nacionalidade = 'Ilhas Caimão' where sigla = 'KY ';
update nacionalidade_misi set nacionalidade = 'Ilhas Cook' where sigla = 'CK ';
update nacionalidade_misi set nacionalidade = 'Ilhas dos Cocos (Keeling)' where sigla = 'CC ';
update nacionalidade_misi set nacionalidade = 'Ilhas Falkland' where sigla = 'FK ';
update nacionalidade_misi set nacionalidade = 'Ilhas Faroé' where sigla = 'FO ';
update nacionalidade_misi set nacionalidade = 'Ilhas Geórgia do Sul e Sandwich do Sul' where sigla = 'GS ';
update nacionalidade_misi set nacionalidade = 'Ilhas Marianas do Norte' where sigla = 'MP ';
update nacionalidade_misi set nacionalidade = 'Ilhas Marshall' where sigla = 'MH ';
update nacionalidade_misi set nacionalidade = 'Ilhas Menores Afastadas dos Estados Unidos' where sigla = 'UM ';
update nacionalidade_misi set nacionalidade = 'Ilhas Salomão' where sigla = 'SB ';
update nacionalidade_misi set nacionalidade = 'Ilhas Turcas e Caicos' where sigla = 'TC ';
update nacionalidade_misi set nacionalidade = 'Ilhas Virgens (Britânicas)' where sigla = 'VG ';
update nacionalidade_misi set nacionalidade = 'Ilhas Virgens (Estados Unidos)' where sigla = 'VI ';
update nacionalidade_misi set nacionalidade = 'Irão (República Islâmica do)' where sigla = 'IR ';
update nacionalidade_misi set nacionalidade = 'Jibuti' where sigla = 'DJ ';
update nacionalidade_misi set nacionalidade = 'Listenstaine' where sigla = 'LI ';
update nacionalidade_misi set nacionalidade = 'Macedónia do Norte' where sigla = 'MK ';
update nacionalidade_misi set nacionalidade = 'Maiote' where sigla = 'YT ';
update nacionalidade_misi set nacionalidade = 'Maláui' where sigla = 'MW ';
update nacionalidade_misi set nacionalidade = 'Maurícia' where sigla = 'MU ';
update nacionalidade_misi set nacionalidade = 'Mianmar' where sigla = 'MM ';
update nacionalidade_misi set nacionalidade = 'Micronésia (Estados Federados da)' where sigla = 'FM ';
update nacionalidade_misi set nacionalidade = 'Moldávia (República da)' where sigla = 'MD ';
update nacionalidade_misi set nacionalidade = 'Monserrate' where sigla = 'MS ';
update nacionalidade_misi set nacionalidade = 'Niuê' where sigla = 'NU ';
update nacionalidade_misi set nacionalidade = 'Nova Zelândia' where sigla = 'NZ ';
update nacionalidade_misi set nacionalidade = 'Omã' where sigla = 'OM ';
update nacionalidade_misi set nacionalidade = 'Países Baixos (Reino dos)' where sigla = 'NL ';
update nacionalidade_misi set nacionalidade = 'Quiribáti' where sigla = 'KI ';
update nacionalidade_misi set nacionalidade = 'República Árabe Síria' where sigla = 'SY ';
update nacionalidade_misi set nacionalidade = 'República Centro-Africana' where sigla = 'CF ';
update nacionalidade_misi set nacionalidade = 'República Dominicana' where sigla = 'DO ';
update nacionalidade_misi set nacionalidade = 'República Popular Democrática do Laos' where sigla = 'LA ';
update nacionalidade_misi set nacionalidade = 'Samoa' where sigla = 'WS ';
update nacionalidade_misi set nacionalidade = 'Santa Helena, Ascensão e Tristão da Cunha' where sigla = 'SH ';
update nacionalidade_misi set nacionalidade = 'Santa Lúcia' where sigla = 'LC ';
update nacionalidade_misi set nacionalidade = 'Santa Sé' where sigla = 'VA ';
update nacionalidade_misi set nacionalidade = 'São Cristóvão e Neves' where sigla = 'KN ';
update nacionalidade_misi set nacionalidade = 'São Marinho' where sigla = 'SM ';
update nacionalidade_misi set nacionalidade = 'São Pedro e Miquelão' where sigla = 'PM ';
update nacionalidade_misi set nacionalidade = 'Sara Ocidental' where sigla = 'EH ';
update nacionalidade_misi set nacionalidade = 'Seicheles' where sigla = 'SC ';
update nacionalidade_misi set nacionalidade = 'Sérvia' where sigla = 'RS';
update nacionalidade_misi set nacionalidade = 'Sri Lanca' where sigla = 'LK ';
update nacionalidade_misi set nacionalidade = 'Tanzânia, República Unida da' where sigla = 'TZ ';
update nacionalidade_misi set nacionalidade = 'Território Palestiniano Ocupado' where sigla = 'PS ';
update nacionalidade_misi set nacionalidade = 'Territórios Franceses do Sul' where sigla = 'TF ';
update nacionalidade_misi set nacionalidade = 'Timor-Leste' where sigla = 'TL ';
update nacionalidade_misi set nacionalidade = 'Toquelau' where sigla = 'TK ';
update nacionalidade_misi set nacionalidade = 'Venezuela (República Bolivariana da)' where sigla = 'VE ';
update nacionalidade_misi set nacionalidade = 'Zimbabué' where sigla = 'ZW ';
update nacionalidade_misi set nacionalidade = 'Outros países Europeus' where sigla = 'OE';
", Core.SQL.EmptyParam)
        ' The parish insert has no existence check, so a second run adds '090766' again or fails
        ' on a key. FreguesiaAscii and IDWinga are stored as NULL, while Observacoes is an empty
        ' string. Parish codes are six-digit strings with a leading zero kept, such as '011321'
        ' and '090625'. Comparing them as numbers would lose that zero. The renames only touch the
        ' Freguesia column, and codfreg keeps its value. Running the same update twice gives the
        ' same row as running it once.
        Core.SQL.X(Core.Shared.BdItem.Bd, "-- cria freguesia
insert into freguesias_misi ([CodFreg],[Freguesia],[FreguesiaAscii],[IDWinga],[Observacoes]) values ('090766', 'Adão', null, null, ''); 

-- update freguesias (existem duplicações) - só não aparece no alunos as que têm observacoes = 'Extinta';
update freguesias_misi set [Freguesia] = 'União das freguesias de Oliveira de Azeméis, Santiago de Riba-Ul, Ul, Macinhata da Seixa e Madail' where codfreg = '011321';
update freguesias_misi set [Freguesia] = 'Paços' where codfreg = '030719';
update freguesias_misi set [Freguesia] = 'Buarcos e São Julião' where codfreg = '060520';
update freguesias_misi set [Freguesia] = 'São Gonçalo de Lagos' where codfreg = '080708';
update freguesias_misi set [Freguesia] = 'Gouveia' where codfreg = '090625';
update freguesias_misi set [Freguesia] = 'Mêda, Outeiro de Gatos e Fonte Longa' where codfreg = '090917';
update freguesias_misi set [Freguesia] = 'Prova e Casteição' where codfreg = '090918';
update freguesias_misi set [Freguesia] = 'União das freguesias do Sabugal e Aldeia de Santo António' where codfreg = '091145';
update freguesias_misi set [Freguesia] = 'União das freguesias do Bombarral e Vale Covo' where codfreg = '100506';
update freguesias_misi set [Freguesia] = 'S. Tiago dos Velhos' where codfreg = '110204';
update freguesias_misi set [Freguesia] = 'Santa Maria, São Pedro e Matacães' where codfreg = '111326';
update freguesias_misi set [Freguesia] = 'Vila Meã' where codfreg = '130147';
update freguesias_misi set [Freguesia] = 'Santo Isidoro e Livração' where codfreg = '130735';
update freguesias_misi set [Freguesia] = 'Penha Longa e Paços de Gaiolo' where codfreg = '130738';
update freguesias_misi set [Freguesia] = 'Sande e São Lourenço do Douro' where codfreg = '130739';
update freguesias_misi set [Freguesia] = 'Vila Nova do Campo' where codfreg = '131434';
update freguesias_misi set [Freguesia] = 'União das freguesias do Cartaxo e Vale da Pinta' where codfreg = '140609';
update freguesias_misi set [Freguesia] = 'União de freguesias da cidade de Santarém' where codfreg = '141633';
update freguesias_misi set [Freguesia] = 'União das freguesias de Atalaia e Alto Estanqueiro-Jardia' where codfreg = '150709';
update freguesias_misi set [Freguesia] = 'União das freguesias de Gondomil e Sanfins' where codfreg = '160818';
update freguesias_misi set [Freguesia] = 'Vila Real' where codfreg = '171438';
update freguesias_misi set [Freguesia] = 'Carregal do Sal' where codfreg = '180208';
update freguesias_misi set [Freguesia] = 'Coutos de Viseu' where codfreg = '182337';
update freguesias_misi set [Freguesia] = 'Freguesia de Fail e Vila Chã de Sá' where codfreg = '182338';
update freguesias_misi set [Freguesia] = 'Freguesia de Fail e Vila Chã de Sá' where codfreg = '182338';
update freguesias_misi set [Freguesia] = 'Repeses e São Salvador' where codfreg = '182339';
update freguesias_misi set [Freguesia] = 'São Cipriano e Vil de Souto' where codfreg = '182340';
update freguesias_misi set [Freguesia] = 'Viseu' where codfreg = '182341';
", Core.SQL.EmptyParam)

        ' Track membership is flagged by writing 'x' into one column per track. These statements
        ' only ever set flags, never clear them. A subject keeps any track flag it already had and
        ' gains the ones listed here. One CodDisc can appear under many columns. For example,
        ' 22236 is flagged for CEF, the three Sec_Artistico tracks, Sec_Profissional,
        ' Sec_Recorrente_ArtesVisuaisEAudioVisuais, Sec_Recorrente_CursosCH and
        ' Sec_Recorrente_CursosTecnologicos. CodDisc is compared as a number here, unlike the
        ' quoted codes used for schools and parishes. Inside the Observacoes text, "" in VB
        ' becomes a single double quote in the stored value. So Iniciação and Continuação end up
        ' in double quotes.
        Core.SQL.X(Core.Shared.BdItem.Bd, "-- update nome disciplinas e observacoes

update disciplinasmisi set Disciplina = 'Introdução à Composição Livre' where CodDisc = 21247;
update disciplinasmisi set Disciplina = 'Técnica de Dança Clássica + variações' where CodDisc = 21276;
update disciplinasmisi set Disciplina = 'Técnica de Dança Moderna + variações' where CodDisc = 21278;
update disciplinasmisi set Disciplina = 'Prática Instrumental' where CodDisc = 21291;
update disciplinasmisi set Disciplina = 'Gestão, Direção e Informatização de Instituições Desportivas' where CodDisc = 34520;
update disciplinasmisi set Disciplina = 'Formação Tecnológica' where CodDisc = 99917; 

update disciplinasmisi set Observacoes = 'Campo dicotómico - indica se a disciplina é de ""Iniciação"" ou ""Continuação""' where CodDisc = 22236; 

-- update x disciplinas
update disciplinasmisi set Artistico_Danca = 'x' where CodDisc = 22227;
update disciplinasmisi set Artistico_Danca = 'x' where CodDisc = 22311;
update disciplinasmisi set Artistico_Danca = 'x' where CodDisc = 76213;
update disciplinasmisi set Artistico_Musica = 'x' where CodDisc = 21219;
update disciplinasmisi set Artistico_Musica = 'x' where CodDisc = 21256;
update disciplinasmisi set Artistico_Musica = 'x' where CodDisc = 21264;
update disciplinasmisi set Artistico_Musica = 'x' where CodDisc = 21916;
update disciplinasmisi set Artistico_Musica = 'x' where CodDisc = 22227;
update disciplinasmisi set BasRec1C = 'x' where CodDisc = 99912;
update disciplinasmisi set BasRec3C = 'x' where CodDisc = 52202;
update disciplinasmisi set BasReg1C = 'x' where CodDisc = 81301;
update disciplinasmisi set BasReg3C = 'x' where CodDisc = 21914;
update disciplinasmisi set BasReg3C = 'x' where CodDisc = 22227;
update disciplinasmisi set BasReg3C = 'x' where CodDisc = 99923;
update disciplinasmisi set CEF = 'x' where CodDisc = 22236;
update disciplinasmisi set Sec_Artistico_ArtesVisuaisEAudioVisuais = 'x' where CodDisc = 22236;
update disciplinasmisi set Sec_Artistico_ArtesVisuaisEAudioVisuais = 'x' where CodDisc = 22311;
update disciplinasmisi set Sec_Artistico_ArtesVisuaisEAudioVisuais = 'x' where CodDisc = 22312;
update disciplinasmisi set Sec_Artistico_ArtesVisuaisEAudioVisuais = 'x' where CodDisc = 76213;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 21102;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 21265;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 21271;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22213;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22214;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22215;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22216;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22217;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22218;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22219;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22220;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22221;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22222;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22223;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22224;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22236;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22311;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 22312;
update disciplinasmisi set Sec_Artistico_Danca ='x' where CodDisc = 76213;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 21102;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 21219;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 21256;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 21264;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 21907;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 21916;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22201;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22205;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22213;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22214;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22215;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22216;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22220;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22221;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22222;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22223;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22224;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22236;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22311;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 22312;
update disciplinasmisi set Sec_Artistico_Musica = 'x' where CodDisc = 76213;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21102;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21256;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21269;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21270;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21312;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21323;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21325;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21326;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21327;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21328;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21329;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 21408;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22101;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22213;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22214;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22215;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22216;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22217;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22218;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22219;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22220;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22221;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22222;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22223;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22224;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22236;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22309;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22311;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 22312;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 34002;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 34105;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 34211;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 34601;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 34602;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 34607;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 42204;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 44103;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 48002;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 52202;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 52303;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 52308;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 52309;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 52315;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 54208;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 54211;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 58203;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 72001;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 72502;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 72504;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 72603;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 76213;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 81323;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 81327;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 81329;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 86104;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 99911;
update disciplinasmisi set Sec_Profissional = 'x' where CodDisc = 99913;
update disciplinasmisi set Sec_Recorrente_ArtesVisuaisEAudioVisuais = 'x' where CodDisc = 22236;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 21102;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22213;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22214;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22215;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22216;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22217;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22218;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22219;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22220;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22221;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22222;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22223;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22224;
update disciplinasmisi set Sec_Recorrente_CursosCH = 'x' where CodDisc = 22236;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22213;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22214;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22215;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22216;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22217;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22218;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22219;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22220;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22221;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22222;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22223;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22224;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 22236;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 48002;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 52013;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 52203;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 52302;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 52310;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 52311;
update disciplinasmisi set Sec_Recorrente_CursosTecnologicos = 'x' where CodDisc = 76203;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 21015;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 21102;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22213;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22214;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22215;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22216;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22220;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22221;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22222;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22223;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22224;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22311;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 22312;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 76213;
update disciplinasmisi set Sec_Regular_CursosCH = 'x' where CodDisc = 99913;
", Core.SQL.EmptyParam)


        ' This step inserts rows unconditionally, without checking for existing ones. Each run
        ' adds the rows again, or fails if the table enforces a unique CodigoMISI, unlike the
        ' updates, which leave the same state when repeated. The description for 582214 is built
        ' by VB concatenation. The text is split around ChrW(160), a non-breaking space, so the
        ' stored value contains U+00A0 after "Variante de" and not an ordinary blank. Comparing it
        ' with the otherwise similar text written later for 582203 will not find it equal.
        ' Descriptions need not be unique. 862203 and 862303 get the same text and differ only by
        ' code.
        Core.SQL.X(Core.Shared.BdItem.Bd, "-- cria cursos
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (212213, 'Intérprete/Ator/Atriz');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (213210, 'Técnico/a de Design de Comunicação Gráfica');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (225208, 'Técnico/a e Museografia e Gestão do Património');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (522216, 'Técnico/a Supervisor/a de Redes e Aparelhos a Gás');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (524203, 'Técnico/a de Fabrico de Produtos Biotecnológicos');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (525212, 'Mecânico/a de Aeronaves e de Material de Voo');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (525213, 'Técnico/a de Mecatrónica de Motociclos');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (582214, 'Técnico/a de Construção Civil – Variante de " & ChrW(160) & "Medições e Orçamentos');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (762205, 'Mediador/a Intercultural');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (811209, 'Técnico/a de Manutenção - Hotelaria');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (811210, 'Técnico/a de Alojamento Hoteleiro');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (840205, 'Técnico/a de Condução de Veículos de Transporte Rodoviário');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (840206, 'Técnico/a de Manutenção e Operação Ferroviária');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (862203, 'Técnico/a de Segurança no Trabalho');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (213312, 'Operador/a Gráfico de Acabamentos');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (215324, 'Bordador/a');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (582314, 'Operador/a de CAD - Construção Civil');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (582315, 'Canalizador/a');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (621314, 'Operador/a de Máquinas Agrícolas');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (621315, 'Operador/a Agrícola');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (621316, 'Operador/a de Pecuária');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (621317, 'Técnico/a de Produção Agropecuária');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (621318, 'Técnico/a de Gestão Equina');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (622304, 'Operador/a de Jardinagem');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (623304, 'Operador/a Florestal');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (623305, 'Motosserrista');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (623306, 'Sapador/a Florestal');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (815308, 'Assistente de Cabeleireiro/a');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (840303, 'Maquinista Marítimo/a');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (840304, 'Marinheiro/a');
insert into D_CursosCEF_EFA_Prof_MEMISI ([CodigoMISI],[Descricao]) values (862303, 'Técnico/a de Segurança no Trabalho');
", Core.SQL.EmptyParam)

        ' These are description-only renames keyed by the numeric codigomisi. Codes not in the
        ' table are skipped without error. The long names mix en dashes (–) and hyphens (-) as
        ' separators. Text matching on these descriptions has to use the exact character that is
        ' stored.
        Core.SQL.X(Core.Shared.BdItem.Bd, "-- atualiza cursos
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Artes do Espetáculo - Cenografia, Figurinos e Adereços' where codigomisi = 212201;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Artes do Espetáculo - Interpretação' where codigomisi = 212202;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Artes do Espetáculo - Interpretação e Animação Circenses' where codigomisi = 212203;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Artes do Espetáculo - Luz, Som e Efeitos Cénicos' where codigomisi = 212204;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Instrumentista de Cordas e de Tecla' where codigomisi = 212208;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Instrumentista de Sopro e de Percussão' where codigomisi = 212209;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Assistente de Conservação e Restauro – Variante de Conservação do Património Cultural' where codigomisi = 225204;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Assistente de Conservação e Restauro – Variante de Conservação e Restauro de Azulejo, Pedra, Pintura Mural, Metais e Madeiras' where codigomisi = 225205;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Assistente de Conservação e Restauro – Variante de Conservação e Restauro de Pintura' where codigomisi = 225206;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Comunicação - Marketing, Relações Públicas e Publicidade' where codigomisi = 342201;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Organização de Eventos' where codigomisi = 342203;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Manutenção Industrial – Variante de Eletromecânica' where codigomisi = 521213;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Transformação de Polímeros – Variante de Controle da Qualidade' where codigomisi = 543216;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Transformação de Polímeros – Variante de Processos de Produção' where codigomisi = 543217;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Construção Civil – Variante de  Medições e Orçamentos' where codigomisi = 582203;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Construção Civil – Variante de Condução de Obra - Construção Tradicional Ecoambiental' where codigomisi = 582204;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Construção Civil – Variante de Condução de Obra – Edifícios' where codigomisi = 582205;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Construção Civil – Variante de Condução de Obra - Infraestruturas Urbanas' where codigomisi = 582206;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Construção Civil – Variante de Desenho de Construção Civil' where codigomisi = 582207;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a de Construção Civil – Variante de Topografia' where codigomisi = 582208;
update D_CursosCEF_EFA_Prof_MEMISI set [Descricao] = 'Técnico/a Auxiliar de Farmácia' where codigomisi = 727201;
", Core.SQL.EmptyParam)

    End Sub

End Class

End Namespace
