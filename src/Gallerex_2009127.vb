' Adds social and special-needs escalão tiers, each with zero-value bonuses, to teaching levels 28
' and 29 in the Gallerex database. It does this only when the school read from the Ident database
' has an FK_DRE other than 6 or 7. ColocaEscaloesNiveisVocacional builds the candidate tiers in
' memory as Escalao objects, then loops over each level and tier. ProcuraEscalaoCriado finds an
' existing row, CriaEscalao inserts a missing one, and ProcuraBonificacaoCriada skips bonus rows
' already present. Each insert is preceded by its lookup, so a repeated run adds only what is
' missing.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports Providers = LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers

Namespace LorroTix
Friend Class Gallerex_2009127
    Inherits GallerexHelper
    Implements IUpdateBD

    ''' <summary>
    ''' In-memory template for one S_Escaloes row. CriaEscalao reads only the abbreviation,
    ''' description, limits, order, special-needs flag, abono-família value and availability from
    ''' it; the key, school, year and level fields are not read.
    ''' </summary>
    Private Class Escalao
        Public Property PK_Escalao As Integer
        Public Property FK_Escola As Integer
        Public Property Ano_Lectivo As Integer
        Public Property FK_NivelEnsino As Integer
        Public Property Nome_NivelEnsino As String
        Public Property Abreviatura_Escalao As String
        Public Property Descricao_Escalao As String
        Public Property Limite_Minimo As Double
        Public Property Limite_Maximo As Double
        Public Property Ordem_Escalao As Integer
        Public Property Escalao_Deficientes As Boolean
        Public Property LimiteMinimo_Inicial As Double
        Public Property LimiteMaximo_Inicial As Double
        Public Property Escalao_AbonoFamilia As Integer
        Public Property Escalao_Disponivel As Boolean

        Public Sub New(PKEscalao As Integer,
                       FKEscola As Integer,
                       AnoLectivo As Integer,
                       FKNivelEnsino As Integer,
                       NomeNivelEnsino As String,
                       AbreviaturaEscalao As String,
                       DescricaoEscalao As String,
                       LimiteMinimo As Double,
                       LimiteMaximo As Double,
                       OrdemEscalao As Integer,
                       EscalaoDeficientes As Boolean,
                       LimiteMinimoInicial As Double,
                       LimiteMaximoInicial As Double,
                       EscalaoAbonoFamilia As Integer,
                       EscalaoDisponivel As Boolean
                       )

            Me.PK_Escalao = PKEscalao
            Me.FK_Escola = FKEscola
            Me.Ano_Lectivo = AnoLectivo
            Me.FK_NivelEnsino = FKNivelEnsino
            Me.Nome_NivelEnsino = NomeNivelEnsino
            Me.Abreviatura_Escalao = AbreviaturaEscalao
            Me.Descricao_Escalao = DescricaoEscalao
            Me.Limite_Minimo = LimiteMinimo
            Me.Limite_Maximo = LimiteMaximo
            Me.Ordem_Escalao = OrdemEscalao
            Me.Escalao_Deficientes = EscalaoDeficientes
            Me.LimiteMinimo_Inicial = LimiteMinimoInicial
            Me.LimiteMaximo_Inicial = LimiteMaximoInicial
            Me.Escalao_AbonoFamilia = EscalaoAbonoFamilia
            Me.Escalao_Disponivel = EscalaoDisponivel
        End Sub

    End Class

    ''' <summary>
    ''' pkEscola is ignored here; the routine reads the school from D_Escola in the Ident database
    ''' instead.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' Coloca os escaloes sociais e NEE a nivel de vocacional (bonif. de 0 €)
        ColocaEscaloesNiveisVocacional()

    End Sub

    Public Overrides Function Version() As String
        Return "2009.127"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 25, 18, 50, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Private Sub ColocaEscaloesNiveisVocacional()

        Dim query As String = ""

        Dim niveisvocacional As New Dictionary(Of Integer, List(Of Integer))
        Dim escaloessociais As New List(Of Escalao)
        Dim escaloessociaisPOPH As New List(Of Escalao)
        Dim escaloesPEA As New List(Of Escalao)
        Dim bonificacoes As New List(Of Integer)

        ' Bonus type ids 1 to 5; every tier gets one row per type and per year id.
        bonificacoes.Add(1)
        bonificacoes.Add(2)
        bonificacoes.Add(3)
        bonificacoes.Add(4)
        bonificacoes.Add(5)

        ' The templates carry school 1 and year 2013, but CriaEscalao writes those two values
        ' itself. What differs between the four social tiers is Ordem 1–4, the special-needs flag
        ' on NEEA and NEEB, and EscalaoAbonoFamilia 1 or 2.
        escaloessociais.Add(New Escalao(0, 1, 2013, 0, "", "A", "Escalão A", 0, 0, 1, False, 0, 0, 1, True))
        escaloessociais.Add(New Escalao(0, 1, 2013, 0, "", "B", "Escalão B", 0, 0, 2, False, 0, 0, 2, True))
        escaloessociais.Add(New Escalao(0, 1, 2013, 0, "", "NEEA", "Escalão NEEA", 0, 0, 3, True, 0, 0, 1, True))
        escaloessociais.Add(New Escalao(0, 1, 2013, 0, "", "NEEB", "Escalão NEEB", 0, 0, 4, True, 0, 0, 2, True))

        ' Repeats A, B, NEEA and NEEB, then adds POPHA, POPHB and POPHS with Ordem 5, 6 and 7;
        ' POPHS has EscalaoAbonoFamilia 0.
        escaloessociaisPOPH.Add(New Escalao(0, 1, 2013, 0, "", "A", "Escalão A", 0, 0, 1, False, 0, 0, 1, True))
        escaloessociaisPOPH.Add(New Escalao(0, 1, 2013, 0, "", "B", "Escalão B", 0, 0, 2, False, 0, 0, 2, True))
        escaloessociaisPOPH.Add(New Escalao(0, 1, 2013, 0, "", "NEEA", "Escalão NEEA", 0, 0, 3, True, 0, 0, 1, True))
        escaloessociaisPOPH.Add(New Escalao(0, 1, 2013, 0, "", "NEEB", "Escalão NEEB", 0, 0, 4, True, 0, 0, 2, True))
        escaloessociaisPOPH.Add(New Escalao(0, 1, 2013, 0, "", "POPHA", "Escalão POPHA", 0, 0, 5, False, 0, 0, 1, True))
        escaloessociaisPOPH.Add(New Escalao(0, 1, 2013, 0, "", "POPHB", "Escalão POPHB", 0, 0, 6, False, 0, 0, 2, True))
        escaloessociaisPOPH.Add(New Escalao(0, 1, 2013, 0, "", "POPHS", "Escalão POPHS", 0, 0, 7, False, 0, 0, 0, True))

        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "I", "Escalão I", 0, 124.69, 1, False, 0, 0, 0, True))
        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "II", "Escalão II", 124.7, 174.56, 2, False, 0, 0, 0, True))
        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "III", "Escalão III", 174.57, 224.44, 3, False, 0, 0, 0, True))
        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "IV", "Escalão IV", 224.45, 299.25, 4, False, 0, 0, 0, True))
        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "V", "Escalão V", 299.26, 10000, 5, False, 0, 0, 0, True))

        ' limite 2013 Mínimo calculado: 359,04 X 90% -143,62 X 90% 83,52 X 90%
        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "I-NEE", "Escalão I-NEE", 0, 149.63, 1, False, 0, 0, 0, True))
        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "II-NEE", "Escalão II-NEE", 149.64, 199.5, 2, False, 0, 0, 0, True))
        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "III-NEE", "Escalão III-NEE", 199.51, 249.38, 3, False, 0, 0, 0, True))
        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "IV-NEE", "Escalão IV-NEE", 249.39, 498.75, 4, False, 0, 0, 0, True))
        escaloesPEA.Add(New Escalao(0, 1, 2013, 0, "", "V-NEE", "Escalão V-NEE", 498.76, 10000, 5, False, 0, 0, 0, True))

        query = "SELECT FK_DRE FROM D_Escola"

        ' Only the first D_Escola row is read; an empty table gives iddre 0.
        Dim dt As DataTable = SQL.Q(Providers.Ident, query, SQL.EmptyParam)
        Dim iddre As Integer = If(dt.Rows.Count > 0,
                                  dt.Rows(0).Try("FK_DRE", 0),
                                  0)

        ' se a escola nao for do continente sai da rotina
        Dim escolacontinente As Boolean = Not ({6, 7}.Contains(iddre))
        If Not escolacontinente Then Exit Sub

        With niveisvocacional

            ' Each key is a teaching-level id, and its list holds the FK_Ano ids written on that
            ' level's bonus rows: level 28 uses 48 and level 29 uses 49.
            .Add(28, {48}.ToList)
            .Add(29, {49}.ToList)

        End With

        ' After this call the list has 11 entries, with A, B, NEEA and NEEB appearing twice. On
        ' the second pass the lookups find the rows made on the first, so nothing more is inserted
        ' for them.
        escaloessociais.AddRange(escaloessociaisPOPH)

        ' Se for escola do continente usa a lista de escaloes com POPH, senao usa a lista do PEA
        Dim listaescaloessociaisebonificacoes = If(escolacontinente, escaloessociais, escaloesPEA)

        For Each idnivelensino In niveisvocacional.Keys
            For Each es In escaloessociais
                ' escolacontinente is True at this point because of the earlier exit, so lookups
                ' match Continente <> 0 and inserts write Continente 1.
                Dim idescalao = ProcuraEscalaoCriado(idnivelensino, es.Abreviatura_Escalao, escolacontinente)
                If idescalao = 0 Then
                    CriaEscalao(idnivelensino, es, escolacontinente)
                    ' CriaEscalao returns no key, so the row is looked up again to get its new
                    ' PK_Escalao for the bonus inserts.
                    idescalao = ProcuraEscalaoCriado(idnivelensino, es.Abreviatura_Escalao, escolacontinente)
                End If

                ' Trace: level 28 with tier A runs c1 once (year 48) and c2 over types 1–5, giving
                ' up to five bonus rows for that escalão.
                For c1 = 0 To niveisvocacional(idnivelensino).Count - 1

                    For c2 = 0 To bonificacoes.Count - 1
                        Dim idbonificacao = ProcuraBonificacaoCriada(niveisvocacional(idnivelensino)(c1), bonificacoes(c2), idescalao)
                        ' A bonus row that already matches year, type and escalão is left alone,
                        ' which makes repeated runs add nothing.
                        If idbonificacao <> 0 Then Continue For

                        query = "INSERT INTO S_BonificacoesEscaloes (Fk_Escalao, Fk_Ano, Fk_Bonificacao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                        query &= $"VALUES({idescalao}, {niveisvocacional(idnivelensino)(c1)}, {bonificacoes(c2)}, 0, GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ')"

                        SQL.X(Providers.Gallerex, query, SQL.EmptyParam)
                    Next
                Next
            Next
        Next

    End Sub

    Private Function ProcuraEscalaoCriado(ByVal idnivelensino As Integer, abv As String, ByVal escolacontinente As Boolean) As Integer

        ' Matches on level, abbreviation and continent flag only, not year or school. For example,
        ' (28, "NEEB", True) builds "... FK_NivelEnsino = 28 AND Abreviatura = 'NEEB' AND
        ' Continente <> 0". The first match is returned, or 0 if there is none.
        Dim query = "SELECT PK_Escalao FROM S_Escaloes WHERE" &
                    " FK_NivelEnsino = " & idnivelensino &
                    " AND Abreviatura = '" & abv & "'" &
                    " AND Continente " & If(escolacontinente, "<>", "=") & " 0"

        Dim dt As DataTable = SQL.Q(Providers.Gallerex, query, SQL.EmptyParam)
        Return If(dt.Rows.Count > 0,
                dt.Rows(0).Try("PK_Escalao", 0),
                0)
    End Function

    Private Sub CriaEscalao(ByVal idnivelensino As Integer, r As Escalao, ByVal escolacontinente As Boolean)
        Dim query As String

        query = "INSERT INTO S_Escaloes (FK_Escola, AnoLectivo, FK_NivelEnsino, Abreviatura, Descricao, LimiteMinimo, LimiteMaximo, Ordem, EscalaoParaDeficientes, " &
                                      "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, Continente, EscalaoAbonoFamilia, Disponivel) "
        ' FK_Escola is always 1 and AnoLectivo always 2013 here; the template's limits and Ordem
        ' are written as given, and Booleans are turned into 1 or 0.
        query &= $"VALUES(1, 2013 , {idnivelensino}, '{r.Abreviatura_Escalao}', '{r.Descricao_Escalao}', {r.Limite_Minimo}, {r.Limite_Maximo}, " &
                       $"{r.Ordem_Escalao}, {If(r.Escalao_Deficientes, 1, 0)}"
        query &= $", GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ', {If(escolacontinente, 1, 0)}, {r.Escalao_AbonoFamilia}, {If(r.Escalao_Disponivel, 1, 0)})"

        SQL.X(Providers.Gallerex, query, SQL.EmptyParam)

    End Sub

    Private Function ProcuraBonificacaoCriada(ByVal idano As Integer, idbon As Integer, idescalao As Integer) As Integer

        ' Looks up a bonus row by year, bonus type and escalão, with the type sent as a quoted
        ' literal; the first PK_BonificacaoEscalao found is returned, or 0 when none matches.
        Dim query = "SELECT PK_BonificacaoEscalao FROM S_BonificacoesEscaloes WHERE" &
                    " FK_Ano = " & idano &
                    " AND FK_Bonificacao = '" & idbon & "'" &
                    " AND FK_Escalao = " & idescalao

        Dim dt As DataTable = SQL.Q(Providers.Gallerex, query, SQL.EmptyParam)
        Return If(dt.Rows.Count > 0,
                dt.Rows(0).Try("PK_BonificacaoEscalao", 0),
                0)
    End Function

End Class
End Namespace
