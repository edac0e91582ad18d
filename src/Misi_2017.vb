' Adds more database update steps built on the same skeleton. Each has a version string, Bd and
' every SQL call on BdItem.MySql, a fixed CreatedOn, and a Run that forwards pkEscola to the
' inherited MotherRun. Misi_2017005 inserts a province, reads its key back by name and reuses it
' for a municipio row and a comuna row. Misi_2017004 and Misi_2017002 call the inherited CriaUFCD
' once per unit, each for a single reference. Misi_2017003 rewrites the referencial text that
' Misi_2017002 passes with a leading space. The classes are listed from the highest version down.
Imports LorroTix
Imports LorroTix.MisiHelper
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    ''' <summary>
    ''' O município de Estrangeiro
    ''' </summary>
    Friend Class Misi_2017005
        Inherits MisiHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Each class returns a distinct year.sequence string, and this is the highest one in these
        ''' files.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2017.005"
        End Function

        ''' <summary>
        ''' pkEscola is accepted but not used. Every statement here is fixed text apart from the
        ''' province key spliced into the last two.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The province goes in first because the next statement finds it by its designacao to
            ' get the key the other two inserts need.
            SQL.X([Shared].BdItem.MySql, "insert into AO_Provincia (Designacao) values ('Estrangeiro')", SQL.EmptyParam)
            ' The key is read back by name rather than returned by the insert. If several
            ' provinces share that designacao, for example after this step runs twice, the select
            ' matches all of them, and only the single value FirstCell(Of Integer)(0) yields is
            ' used below.
            Dim pk = SQL.Q([Shared].BdItem.MySql, "select pk_provincia from AO_Provincia where designacao = 'Estrangeiro'", SQL.EmptyParam).FirstCell(Of Integer)(0)
            ' The key is concatenated as text. With pk 19, the statement becomes insert into
            ' AO_Municipio (Fk_Provincia, Designacao) values (19,'Estrangeiro').
            SQL.X([Shared].BdItem.MySql, "insert into AO_Municipio (Fk_Provincia, Designacao) values (" + CStr(pk) + ",'Estrangeiro')", SQL.EmptyParam)
            ' The comuna row also stores the province key in Fk_Provincia. No municipio key is
            ' read back, so nothing links this row to the municipio inserted just before.
            SQL.X([Shared].BdItem.MySql, "insert into AO_Comuna (Fk_Provincia, Designacao) values (" + CStr(pk) + ", 'Estrangeiro')", SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Bd names the same BdItem.MySql that every SQL call in ChildRun targets.
        ''' </summary>
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 11, 8, 14, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
    End Class

    ''' <summary>
    ''' Every CriaUFCD call in this step passes reference 541099, area code 541, the same area and
    ''' referencial text, and level 4. Only the unit code, name and hours change from call to call.
    ''' </summary>
    Friend Class Misi_2017004
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2017.004"
        End Function

        ''' <summary>
        ''' ChildRun runs no query of its own before these calls, so what happens when a unit
        ''' already exists is left to CriaUFCD.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The arguments follow the cursos_ufcd columns used by the insert in Misi_2016002, in
            ' order: CodigoUFCD, UFCD, CargaHorariaUnidade, CodigoReferencia, CodigoArea, Area,
            ' Referencial, Nivel. Hours are 25 or 50 in every call of this step.
            CriaUFCD("7731", "Higiene e segurança alimentar na restauração", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8211", "Higiene e segurança no trabalho na restauração", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8212", "Operações de cálculo e unidades de medida", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8213", "Conduta profissional na restauração", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("3328", "Princípios da nutrição", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8214", "Língua inglesa – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1749", "Pastelaria/padaria – organização e produção", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("4415", "Confeção de massas folhadas", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1750", "Confeção de massas lêvedas de pastelaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("5302", "Confeção de massas de panificação", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1759", "Confeção de massas cake", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("5303", "Confeção de bolos secos", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1751", "Confeção de salgados", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1762", "Confeção de massas especiais de panificação", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1767", "Confeção de batidos ­ pastas e entremeios", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1764", "Confeção de sobremesas", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1765", "Confeção de pastelaria e doçaria conventual", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1766", "Confeção de gelados e sorvetes", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1770", "Confeção de massas cozidas", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8215", "Confeção de queijadas e tartes", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8216", "Confeção de pastéis", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1771", "Modelagem e decoração em pastelaria", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8217", "Matérias­primas na pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            ' The language units come in two series covering the same languages. One is for
            ' regional tourist information: 8218 to 8227 and 8726. The other is for pastry and
            ' bakery: 8214 above, then 1772, 8228 to 8235 and 8733. Adding a language means adding
            ' a call to each series.
            CriaUFCD("8218", "Língua inglesa ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8219", "Língua francesa ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8220", "Língua italiana ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8221", "Língua alemã ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8222", "Língua espanhola ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8223", "Língua holandesa ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8224", "Língua finlandesa ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8225", "Língua norueguesa ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8226", "Língua sueca ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8227", "Língua chinesa ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8726", "Língua russa ­ informação turística da região", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1772", "Língua francesa – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8228", "Língua italiana – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8229", "Língua alemã – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8230", "Língua espanhola – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8231", "Língua holandesa – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8232", "Língua finlandesa – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8233", "Língua norueguesa – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8234", "Língua sueca – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8235", "Língua chinesa – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8733", "Língua russa – pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("5306", "Trabalhos em pão", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)

            CriaUFCD("5308", "Trabalhos em chocolate", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)

            CriaUFCD("5305", "Técnicas em açúcar", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1768", "Confeção de bombons", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("5307", "Decoração de bolos de noiva", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("5309", "Trabalhos em pastilhagem", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("5304", "Confeção de pastelaria fina", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8236", "Cake design", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8237", "Confeção de pastelaria de natal", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8374", "Vitrinismo em pastelaria/padaria", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("1122", "Noções e normas da qualidade", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("3297", "Sistema HACCP (Hazard Analysis and Critical Control Points)", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            ' These last three codes are also passed by Misi_2016012 under 522062 and by
            ' Misi_2017002 under 521051, so a unit code alone does not single out a row. The
            ' lookups in Misi_2016002 therefore also match on codigoreferencia and nivel.
            CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)
            CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "541099", "541", "Indústrias Alimentares", "Pasteleiro/a - Padeiro/a", 4)


        End Sub

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' This timestamp falls between those of Misi_2017003 and Misi_2017005, following
                ' the version order.
                Return New Date(2017, 10, 4, 14, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class

    ''' <summary>
    ''' This step removes a leading space from one referencial value by matching the spaced text
    ''' exactly.
    ''' </summary>
    Friend Class Misi_2017003
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2017.003"
        End Function

        ''' <summary>
        ''' pkEscola is not used. The update applies to every matching row, whatever school is
        ''' passed.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The where clause matches the referencial with its leading space, exactly as
            ' Misi_2017002 passes it to CriaUFCD. Rows already without the space are untouched. If
            ' no row carries it, zero rows change, so a second run has no further effect.
            SQL.X([Shared].BdItem.MySql, "update cursos_ufcd set referencial = 'Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica' where referencial = ' Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica'", SQL.EmptyParam)
        End Sub

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 9, 29, 14, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class
    Friend Class Misi_2017002
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2017.002"
        End Function

        ''' <summary>
        ''' The twelve calls share reference 521051, area code 521, the same area and referencial,
        ''' and level 4. Only code, name and hours vary.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The unit code is passed as a string, so the leading zero in 0877 survives. The
            ' referencial argument begins with a space, which is the exact text Misi_2017003's
            ' update looks for.
            CriaUFCD("0877", "Organização e preparação do trabalho", 25, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)

            CriaUFCD("1026", "Desenho técnico ­ esquemas eletromecânicos", 50, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)

            CriaUFCD("1029", "Sistemas elétricos de comando, potência e proteção de máquinas elétricas.", 25, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
            CriaUFCD("1023", "Automatismos industriais ­ pneumática", 25, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
            CriaUFCD("1024", "Automatismos industriais ­ hidráulica", 25, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
            CriaUFCD("1030", "Circuitos eletromecânicos", 50, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
            CriaUFCD("1032", "Custos da manutenção", 25, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
            CriaUFCD("1033", "Introdução ao TPM", 25, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
            CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
            CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
            CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
            ' FCT is the only non-numeric unit code among the CriaUFCD calls in these files. Its
            ' 210 hours is the largest hour value passed to CriaUFCD.
            CriaUFCD("FCT", "Formação em contexto de trabalho", 210, "521051", "521", "Metalurgia e Metalomecânica", " Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)


        End Sub

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' This timestamp is one day earlier than Misi_2017003's, so the step that passes
                ' the spaced referencial is dated ahead of the one that trims it.
                Return New Date(2017, 9, 28, 14, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Run forwards pkEscola to MotherRun, and this class never calls its own ChildRun
            ' directly.
            MotherRun(pkEscola)
        End Sub

    End Class

End Namespace
