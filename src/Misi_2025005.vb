Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Step 2025.005 on GEST. Run hands over to the inherited MotherRun, and the unit list is in
''' ChildRun.
''' </summary>
Class Misi_2025005
    Inherits MisiHelper
    Implements IUpdateBD


    ''' <summary>
    ''' Read through the IUpdateBD interface, so code that holds only the interface learns from it
    ''' which BdItem this step applies to.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            ' Constant result: no branch in the step can return anything but GEST, the same item
            ' the other steps in this document use.
            Return [Shared].BdItem.GEST
        End Get
    End Property

    ''' <summary>
    ''' Overrides the MisiHelper member, so a caller holding the base type still gets this step's
    ''' own string through virtual dispatch.
    ''' </summary>
    Public Overrides Function Version() As String
        ' Same digits as the class name suffix, 2025005, written with a dot after the year part.
        Return "2025.005"
    End Function

    ''' <summary>
    ''' Exposed through IUpdateBD as a plain Date. Nothing here compares it with the stamps of other
    ''' steps.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Built from year, month, day, hour, minute and second, so the value has Kind
            ' Unspecified and no offset.
            Return New Date(2025, 2, 21, 18, 20, 0)
        End Get
    End Property

    ''' <summary>
    ''' Takes the same pkEscola parameter that ChildRun declares. The value reaches MotherRun
    ''' untouched, with no check or default applied here.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Registers every unit of one reference in a single pass. All 76 calls share the five values
    ''' declared below, so only code, name and hours vary from call to call.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Reference code. Its first three digits, 815, must match codigoCurso, and a wrong value
        ' here is repeated on all 76 rows, not on one.
        Dim codigoReferencia As String = "815368"
        ' Course code, the three-digit prefix of codigoReferencia.
        Dim codigoCurso As String = "815"
        ' Course and reference names go out unchanged with every call, so an edit here reaches all
        ' 76 units.
        Dim curso As String = "Cuidados de Beleza"
        ' Every call below takes these values in fixed positions: reference code fourth, course
        ' code fifth, curso sixth, referencia seventh, nivel last. Swapping two variables in one
        ' call mixes those fields on that row only.
        Dim referencia As String = "Cabeleireiro/a"
        ' Level for every unit in this step.
        Dim nivel As Integer = 4

        ' Hours are always 25 or 50 here: 58 units of 25 and 18 of 50, 2350 hours in all.
        CriaUFCD("10065", "Ética e deontologia nos cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' The first block, from 10065 above through 10112, is 22 calls: 15 units of 25 hours and 7
        ' of 50, so 375 + 350 = 725 hours.
        CriaUFCD("10100", "Diagnóstico capilar e aconselhamento - tricologia", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10101", "Anatomia e fisiologia – cabelo e couro cabeludo", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' Codes are strings in no numeric order: 9101 and 349 sit among five-digit codes. The
        ' calls run in the order written, so sorting these lines changes the order of the calls.
        CriaUFCD("9101", "Legislação laboral e normas de qualidade", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("349", "Ambiente, Segurança, Higiene e Saúde no Trabalho - conceitos básicos", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10069", "Cosmetologia capilar", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10102", "Química mineral aplicada à cosmética capilar", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10103", "Química orgânica aplicada à coloração/descoloração do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10104", "Organização, manutenção e gestão de espaços e equipamentos", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("9104", "Técnicas de atendimento e receção de clientes", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' 9139 is the one 50-hour unit between 10101 and 10106.
        CriaUFCD("9139", "Técnicas de gestão, marketing e vendas", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10072", "Lavagem do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10105", "Secagem do cabelo – princípios", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' 10106 to 10108 give three 50-hour units in a row, the second-longest such run after
        ' 10113 to 10117.
        CriaUFCD("10106", "Secagem do cabelo – técnicas", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10107", "Técnicas de ondulação não permanente - mise-en-plis", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10108", "Técnicas de ondulação permanente", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10109", "Técnicas de alisamento e desfrisagem", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10078", "Colorimetria capilar", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' 10110 and 10111 are the only run of exactly two 50-hour units.
        CriaUFCD("10110", "Técnicas de coloração", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10111", "Técnicas de descoloração", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10081", "Técnicas específicas de execução de madeixas e nuances", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10112", "Expressão gráfica e visagismo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' Five consecutive 50-hour units, 10113 to 10117, the longest run at that length in this
        ' step.
        CriaUFCD("10113", "Corte de cabelo – princípios", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' The second block, from 10113 above through 10134, is 28 calls: 22 units of 25 hours and
        ' 6 of 50, so 550 + 300 = 850 hours.
        CriaUFCD("10114", "Corte de cabelo – técnicas", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10115", "Técnicas de corte de cabelo feminino", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10116", "Técnicas de corte de cabelo masculino", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' Last of the five. After it, hours drop back to 25 for four calls before 10122.
        CriaUFCD("10117", "Penteados – princípios e técnicas", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10118", "Tratamentos capilares", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10119", "Postiços – aplicação e manutenção", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10120", "Extensões e alongamento do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10121", "Cuidados específicos com a barba e o bigode", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' 10122 is the only 50-hour unit between the run ending at 10117 and 7853 further down.
        CriaUFCD("10122", "Técnicas de design e corte de barba e bigode", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10123", "Língua inglesa – cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' 3564 interrupts the 10123 to 10134 sequence, as 9761 does further down.
        CriaUFCD("3564", "Primeiros socorros", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10124", "Técnicas de penteado em cabelo masculino", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10125", "Penteados artísticos", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10126", "Penteados de festa", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10127", "Penteados de noiva", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10128", "Cortes tribais", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10129", "Barbas e bigodes artísticos", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10130", "Botox capilar", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' 3772, 3776, 7266 and 9148 form a run of four codes outside the 101xx range, all at 25
        ' hours.
        CriaUFCD("3772", "Informática na ótica do utilizador - fundamentos", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("3776", "Informática - folha de cálculo e base de dados", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("7266", "Gestão e tratamento de reclamações", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("9148", "Marketing pessoal e marketing digital", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10131", "Penteados para cabelo afro", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10132", "Técnicas de alisamento com escova progressiva", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10133", "Consultoria de imagem para cabeleireiros", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("9761", "Liderança, gestão e motivação de equipas", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10134", "Criatividade e inovação na profissão de cabeleireiro/a", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' Units 7852 to 7855 alternate 25, 50, 25 and 50 hours.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' The third block, from 7852 above through 10759, is 16 calls: 11 units of 25 hours and 5
        ' of 50, so 275 + 250 = 525 hours.
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' 8598, 8599 and 8600 run in sequence with no gap, all at 25 hours.
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' 9820 to 9825 alternate 25 and 50 hours, starting at 25: three of each, so 75 + 150 = 225
        ' hours.
        CriaUFCD("9820", "Planeamento e gestão do orçamento familiar", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("9821", "Produtos financeiros básicos", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("9822", "Poupança – conceitos básicos", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("9823", "Crédito e endividamento", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("9824", "Funcionamento do sistema financeiro", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("9825", "Poupança e suas aplicações", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' Codes 10672, 10746 and 10759 ascend but with gaps. These three close the third block
        ' before the language calls.
        CriaUFCD("10672", "Introdução à utilização e proteção dos dados pessoais", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10746", "Segurança e Saúde no Trabalho – situações epidémicas/pandémicas", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10759", "Teletrabalho", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' The last ten calls repeat one topic in ten languages, codes 10090 to 10099, all at 25
        ' hours.
        CriaUFCD("10090", "Língua francesa - cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' Names are passed exactly as typed, and their dashes differ. 10091 has an en dash where
        ' 10090, 10092 and the rest of this block have a hyphen, so the two characters go out as
        ' different text.
        CriaUFCD("10091", "Língua italiana – cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10092", "Língua alemã - cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10093", "Língua espanhola - cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10094", "Língua holandesa - cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10095", "Língua finlandesa - cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10096", "Língua norueguesa - cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10097", "Língua sueca - cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("10098", "Língua chinesa - cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
        ' The language block adds 10 × 25 = 250 hours, and 725 + 850 + 525 + 250 gives the 2350
        ' stated above. The calls add up the same way: 22 + 28 + 16 + 10 = 76.
        CriaUFCD("10099", "Língua russa - cuidados do cabelo", 25, codigoReferencia, codigoCurso, curso, referencia, nivel)
    End Sub


End Class
End Namespace
