Namespace LorroTix
''' <summary>
''' Adds the units of course 522064, Técnico/a de Refrigeração e Climatização, to the catalogue.
''' </summary>
Class Misi_2020001
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Read-only, with no backing field, so each read returns the same enum member and nothing in
    ''' the class can change it.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            ' The value is a constant and does not depend on pkEscola or on anything Run or
            ' ChildRun do.
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ''' <summary>
    ''' Keep the three-digit zero padding, because as strings "2020.014" only sorts after "2020.003"
    ''' with it.
    ''' </summary>
    Public Overrides Function Version() As String
        ' The returned text is the class name's digits with a dot after the year part, so a new
        ' update class should follow the same pattern to sort correctly against this one.
        Return "2020.001"
    End Function

    ''' <summary>
    ''' Like Bd, this has no backing field and is rebuilt from constants on every read.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' The DateTime constructor without a DateTimeKind argument gives Kind Unspecified, so
            ' comparing this value with UTC or local times applies no time-zone conversion.
            Return New DateTime(2020, 1, 27, 15, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run goes through the MisiHelper base instead of calling ChildRun directly.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' pkEscola is passed on unchanged, and Run does nothing before or after this call.
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' There are 46 calls, four of 50 hours (1287, 1255, 1293, 1295) and 42 of 25 hours, for 4×50 +
    ''' 42×25 = 1250 hours in all.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)


        'refrigeração e climatização
        CriaUFCD("1238", "Desenho técnico " & ChrW(&HAD) & " normalização e construções geométricas", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' Every call passes the same course "522064", area "522" and last argument 4, and only the
        ' code, name and hours change.
        CriaUFCD("1239", "Desenho técnico " & ChrW(&HAD) & " projeções ortogonais", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' "Tecnologia mecânica" also starts the names of 1249, 1284 and 1297, which are spread
        ' through the list rather than grouped here.
        CriaUFCD("1274", "Tecnologia mecânica " & ChrW(&HAD) & " princípios básicos dos materiais", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1275", "Tecnologia mecânica " & ChrW(&HAD) & " procedimentos básicos oficinais", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' "Termodinâmica aplicada" is the most common prefix, used by 1276, 1277, 1285–1287 and
        ' 1298–1301.
        CriaUFCD("1276", "Termodinâmica aplicada " & ChrW(&HAD) & " termometria e calorimetria", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1277", "Termodinâmica aplicada " & ChrW(&HAD) & " transferência de calor", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' 1278–1280 share the singular prefix "Prática de técnicas de fabrico", which 1255 also
        ' uses.
        CriaUFCD("1278", "Prática de técnicas de fabrico " & ChrW(&HAD) & " operações fundamentais", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1279", "Prática de técnicas de fabrico " & ChrW(&HAD) & " operações sobre chapa e tubos", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1280", "Prática de técnicas de fabrico " & ChrW(&HAD) & " soldadura de chapa e tubos", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' ChrW(&HAD) is U+00AD, the soft hyphen, which is usually invisible unless a line breaks
        ' there, so this name usually shows as "Desenho técnico", two spaces, then the topic.
        CriaUFCD("1281", "Desenho técnico " & ChrW(&HAD) & " perspetiva isométrica", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1282", "Desenho técnico " & ChrW(&HAD) & " perspetiva isométrica de tubos e condutas", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' After this call, 12 units have been added at 25 hours each, 300 hours so far.
        CriaUFCD("1283", "Desenho técnico " & ChrW(&HAD) & " elementos de conjunto", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' The codes are not in numeric order here, since 1249, 1255 and 1248 sit between the 128x
        ' and 129x codes. Look for duplicates by searching for the code, not by scanning the
        ' sequence.
        CriaUFCD("1249", "Tecnologia mecânica " & ChrW(&HAD) & " constituição genérica das máquinas térmicas", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' 1284 picks up the numeric run again after the out-of-order 1249.
        CriaUFCD("1284", "Tecnologia mecânica " & ChrW(&HAD) & " processos de instalação e compressores", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1285", "Termodinâmica aplicada " & ChrW(&HAD) & " comportamento dos gases face às variáveis termodinâmicas", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' Before the first 50-hour unit, the 16 units added so far come to 16 × 25 = 400 hours.
        CriaUFCD("1286", "Termodinâmica aplicada " & ChrW(&HAD) & " máquinas térmicas", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' This is one of the four 50-hour units, and the rest of the course is 25 hours.
        CriaUFCD("1287", "Termodinâmica aplicada " & ChrW(&HAD) & " seleção de compressores e dimensionamento de linhas, condensadores e evaporadores", 50, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' 1255 is both out of numeric order and one of the 50-hour units, so after it the running
        ' total is 400 + 50 + 50 = 500 hours.
        CriaUFCD("1255", "Prática de técnicas de fabrico " & ChrW(&HAD) & " operações de fabrico metálico e de máquinas térmicas", 50, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' This is the last "Desenho técnico" unit out of numeric order, and 1288 continues the
        ' sequence after it.
        CriaUFCD("1248", "Desenho técnico " & ChrW(&HAD) & " caldeiraria", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1288", "Desenho técnico " & ChrW(&HAD) & " circuitos esquemáticos elétricos", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' "Eletricidade e eletrónica" is shared by 1289, 1290, 1302, 1303, 1314 and 1315.
        CriaUFCD("1289", "Eletricidade e eletrónica " & ChrW(&HAD) & " eletricidade e medidas elétricas", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1290", "Eletricidade e eletrónica " & ChrW(&HAD) & " eletromagnetismo e circuitos de comando eletromagnético", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' "Prática de instalações elétricas" covers 1291, 1292 and 1304, in singular form.
        CriaUFCD("1291", "Prática de instalações elétricas " & ChrW(&HAD) & " montagem de circuitos elétricos e do grupo motocompressor", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1292", "Prática de instalações elétricas " & ChrW(&HAD) & " montagem e conservação de componentes elétricos", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' This is a 50-hour unit.
        CriaUFCD("1293", "Práticas de instalação e montagem " & ChrW(&HAD) & " instalação de máquinas de alta potência", 50, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' Unlike the fabrication units, every "Práticas de instalação e montagem" name (1293,
        ' 1294, 1316, 1317) uses the plural prefix.
        CriaUFCD("1294", "Práticas de instalação e montagem " & ChrW(&HAD) & " instalação de sistemas de ar condicionado", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' This is a 50-hour unit.
        CriaUFCD("1295", "Instrumentação e controlo " & ChrW(&HAD) & " princípios básicos da regulação e complementos de instrumentação", 50, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' After 1295 the running total is 775 hours, and from here through 1306 every unit is 25
        ' hours.
        CriaUFCD("1296", "CAD 2D " & ChrW(&HAD) & " refrigeração e climatização", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1297", "Tecnologia mecânica " & ChrW(&HAD) & " técnicas de manutenção", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1298", "Termodinâmica aplicada " & ChrW(&HAD) & " estados de transformação do ar", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1299", "Termodinâmica aplicada " & ChrW(&HAD) & " caldeiras para aquecimento", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' The accented "fluído" is part of the literal name, so a search for this unit must match
        ' it exactly.
        CriaUFCD("1300", "Termodinâmica aplicada " & ChrW(&HAD) & " sistemas de aquecimento a fluído", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1301", "Termodinâmica aplicada " & ChrW(&HAD) & " sistemas de aquecimento por bomba de calor", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' 1302 and 1303 continue the "Eletricidade e eletrónica" group begun at 1289–1290.
        CriaUFCD("1302", "Eletricidade e eletrónica " & ChrW(&HAD) & " corrente alterna", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1303", "Eletricidade e eletrónica " & ChrW(&HAD) & " circuitos de semicondutores e transístores", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1304", "Prática de instalações elétricas " & ChrW(&HAD) & " verificação e montagem de componentes elétricos", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' 1305 and 1306 are the only "Organização da produção" units, and after 1306 the total
        ' reaches 1050 hours.
        CriaUFCD("1305", "Organização da produção " & ChrW(&HAD) & " preparação do trabalho", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1306", "Organização da produção " & ChrW(&HAD) & " gestão da produção", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' 7850 is outside the 12xx–13xx range used by the rest of this course, and its name has no
        ' ChrW(&HAD) separator.
        CriaUFCD("7850", "Gestão de stocks", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' The name starts with "Práticas", not the "Prática" used in 1278–1280, so text matching
        ' on the prefix will not group them together.
        CriaUFCD("1313", "Práticas de técnicas de fabrico " & ChrW(&HAD) & " fabrico de permutadores", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' The comma sits inside the string literal, so this is still a single name argument and
        ' the argument count matches every other call.
        CriaUFCD("1314", "Eletricidade e eletrónica " & ChrW(&HAD) & " diagramas de circuitos de alerta, comando e controlo", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1315", "Eletricidade e eletrónica " & ChrW(&HAD) & " programação de autómatos", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1316", "Práticas de instalação e montagem " & ChrW(&HAD) & " instalação de um sistema de aquecimento", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' The area name and course title are repeated as literals in all 46 calls, so renaming
        ' either one means changing every line alike.
        CriaUFCD("1317", "Práticas de instalação e montagem " & ChrW(&HAD) & " instalação de um sistema de refrigeração", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        CriaUFCD("1318", "Prática de manutenção " & ChrW(&HAD) & " manutenção de grupos motocompressores", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)
        ' This last call brings the total to 1075 + 25 + 6 × 25 = 1250 hours, with 7850 and 1313
        ' supplying the 1075 and 1100 steps.
        CriaUFCD("1319", "Prática de manutenção " & ChrW(&HAD) & " manutenção de torres e condutas", 25, "522064", "522", "Eletricidade e Energia", "Técnico/a de Refrigeração e Climatização", 4)


    End Sub
End Class
End Namespace
