' Update step for the Gallerex database that makes sure three níveis de ensino each have a fixed
' set of escalões, and that each escalão is linked to five bonificações for every school year of
' its nível. ChildRun calls ColocaEscaloesNiveisVocacional_Secundario. That method reads the
' school's FK_DRE from the Ident database, stops when the value is 6 or 7, and otherwise walks
' through níveis, escalões, years and bonificações. Every row is looked up first, through
' ProcuraEscalaoCriado or ProcuraBonificacaoCriada, and inserted only when the lookup returns 0,
' so a rerun adds nothing that is already present.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports i9.Enumerados

Namespace LorroTix
Partial Class Gallerex_2009148
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ColocaEscaloesNiveisVocacional_Secundario()

    End Sub

    Public Overrides Function Version() As String
        Return "2009.148"
    End Function

    Public ReadOnly Property Bd() As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 09, 25, 11, 10, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

#Region "Colocar Escalões Niveis Ensino"

    ''' <summary>
    ''' The work is done in layers: it finds or creates each escalão for each nível, then for each
    ''' of that nível's years and each bonificação it inserts a zero-valued S_BonificacoesEscaloes
    ''' link when none exists.
    ''' </summary>
    Private Sub ColocaEscaloesNiveisVocacional_Secundario()

        'ver se é preciso criar os escalões de baixo para os niveis de ensino Vocacionais e Secundario

        Dim strSQL As String = ""

        ' Keys are FK_NivelEnsino ids, and values are the FK_Ano ids whose bonificação links each
        ' escalão of that nível must have.
        Dim ListaNivelAno As New Dictionary(Of Integer, List(Of Integer))        'Lista com os Ids dos niveis(key) e os anos que deve ter este nivel(values)
        Dim ListaEscaloes As New List(Of Escalao)   'Lista com os diferentes escalões que se têm de criar
        Dim ListaEscaloesFinal As New List(Of Escalao)
        Dim ListaBonificacoesdecontinente As New List(Of Integer)

        'Criar lista com diferentes bonificações para os quais as escolas deste nivel de ensino
        'têm de ter escalões criados e inscritos
        ListaBonificacoesdecontinente.Add(1)
        ' Bonificação ids 1 to 5 are linked to every escalão for every year, so each year gets
        ' five rows per escalão.
        ListaBonificacoesdecontinente.Add(2)
        ListaBonificacoesdecontinente.Add(3)
        ListaBonificacoesdecontinente.Add(4)
        ListaBonificacoesdecontinente.Add(5)

        'Criar uma lista com os diferentes escalões a serem inseridos pela ordem proposta
        ListaEscaloes.Add(New Escalao(0, 1, 2014, 0, "", "A", "Escalão A", 0, 0, 1, False, 0, 0, 1, True))
        ' The arguments are positional in the order of the Escalao constructor. For "B": ordem 2,
        ' not for deficientes, EscalaoAbonoFamilia 2, disponível, with both limits 0.
        ListaEscaloes.Add(New Escalao(0, 1, 2014, 0, "", "B", "Escalão B", 0, 0, 2, False, 0, 0, 2, True))
        ListaEscaloes.Add(New Escalao(0, 1, 2014, 0, "", "NEEA", "Escalão NEEA", 0, 0, 3, True, 0, 0, 1, True))
        ListaEscaloes.Add(New Escalao(0, 1, 2014, 0, "", "NEEB", "Escalão NEEB", 0, 0, 4, True, 0, 0, 2, True))

        'Criar lista com os diferentes escalões a serem inseridos pela ordem proposta para nivel de ensino
        ListaEscaloesFinal.Add(New Escalao(0, 1, 2014, 0, "", "A", "Escalão A", 0, 0, 1, False, 0, 0, 1, True))
        ListaEscaloesFinal.Add(New Escalao(0, 1, 2014, 0, "", "B", "Escalão B", 0, 0, 2, False, 0, 0, 2, True))
        ListaEscaloesFinal.Add(New Escalao(0, 1, 2014, 0, "", "NEEA", "Escalão NEEA", 0, 0, 3, True, 0, 0, 1, True))
        ListaEscaloesFinal.Add(New Escalao(0, 1, 2014, 0, "", "NEEB", "Escalão NEEB", 0, 0, 4, True, 0, 0, 2, True))
        ' The POPH entries appear only in this list. They keep the ordem sequence going at 5, 6
        ' and 7, and POPHS takes EscalaoAbonoFamilia 0.
        ListaEscaloesFinal.Add(New Escalao(0, 1, 2014, 0, "", "POPHA", "Escalão POPHA", 0, 0, 5, False, 0, 0, 1, True))
        ListaEscaloesFinal.Add(New Escalao(0, 1, 2014, 0, "", "POPHB", "Escalão POPHB", 0, 0, 6, False, 0, 0, 2, True))
        ListaEscaloesFinal.Add(New Escalao(0, 1, 2014, 0, "", "POPHS", "Escalão POPHS", 0, 0, 7, False, 0, 0, 0, True))

        'Saber se é DT1, DT2 ou OTR
        strSQL = "SELECT FK_DRE FROM D_Escola"
        ' The school's FK_DRE comes from the Ident connection, while every escalão and bonificação
        ' row below is read and written on the Gallerex connection.
        Dim dtEscola As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, strSQL, SQL.EmptyParam)
        ' When D_Escola has no rows, fk_dre becomes 0.
        Dim fk_dre As Integer = If(dtEscola.Rows.Count > 0, dtEscola.Rows(0).Try("FK_DRE", 0), 0)
        ' The flag is True for any FK_DRE except 6 and 7, including 0. The same value decides the
        ' Continente filter and the Continente column below.
        Dim IsDT1ouDT2 As Boolean = {6, 7}.Contains(fk_dre) = False

        Dim L As List(Of Escalao)

        ' With FK_DRE 6 or 7 the method leaves before any lookup or insert.
        If IsDT1ouDT2 = False Then Exit Sub

        'escalões que os niveis de ensino vão ter, os outros ficam com o base
        With ListaNivelAno
            ' Nível 33 gets one year, 34 gets two and 35 gets three. Nível 35 therefore needs 3 ×
            ' 5 = 15 bonificação links per escalão.
            .Add(33, (New Integer() {57}).ToList)
            .Add(34, (New Integer() {58, 59}).ToList)
            .Add(35, (New Integer() {60, 61, 62}).ToList)
        End With

        ' After this the list has 11 entries, and A, B, NEEA and NEEB appear twice. On the second
        ' pass their lookup finds the row created on the first pass, so each nível ends with seven
        ' distinct escalões.
        ListaEscaloes.AddRange(ListaEscaloesFinal)
        L = ListaEscaloes

        For Each idlevel As Integer In ListaNivelAno.Keys
            For Each esc As Escalao In ListaEscaloes

                'ProcuraEscalão
                Dim idescalao As Integer = ProcuraEscalaoCriado(idlevel, esc.Abreviatura_Escalao, 2014, IsDT1ouDT2)

                'se não existir escalão criar
                'CriaEscalao
                If idescalao = 0 Then
                    ' After the insert the PK is read back with the same filters. CriaEscalao
                    ' writes Continente to match the flag, so the new row is found and its id
                    ' feeds the link inserts.
                    CriaEscalao(idlevel, esc, IsDT1ouDT2)
                    idescalao = ProcuraEscalaoCriado(idlevel, esc.Abreviatura_Escalao, 2014, IsDT1ouDT2)
                End If

                'Ver se a bonificação está inscrita neste escalão
                For yy = 0 To ListaNivelAno(idlevel).Count - 1
                    For yy1 = 0 To ListaBonificacoesdecontinente.Count - 1

                        ' The inner Continue For skips only this year and bonificação pair and
                        ' goes on to the next bonificação.
                        Dim idBonificacao_Criada As Integer = ProcuraBonificacaoCriada(ListaNivelAno(idlevel)(yy), ListaBonificacoesdecontinente(yy1), idescalao)
                        If idBonificacao_Criada <> 0 Then Continue For

                        strSQL = "INSERT INTO S_BonificacoesEscaloes (Fk_Escalao, Fk_Ano, Fk_Bonificacao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                        ' New links always start with Valor 0. With seven escalões this gives at
                        ' most 35 rows for nível 33, 70 for nível 34 and 105 for nível 35.
                        strSQL &= "VALUES(" & idescalao & ", " & ListaNivelAno(idlevel)(yy) & ", " & ListaBonificacoesdecontinente(yy1) & ", 0, GETDATE(), 'INOVAR+AZ 2009.148', GETDATE(), 'INOVAR+AZ 2009.148')"
                        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, strSQL, SQL.EmptyParam)

                    Next
                Next

            Next
        Next

    End Sub

    ''' <summary>
    ''' Returns the PK of the first matching S_Escaloes row, or 0 when none matches. Callers treat 0
    ''' as "not created yet".
    ''' </summary>
    Private Function ProcuraEscalaoCriado(idnivelensino As Integer, abv As String, AnoLetivo As Integer, escolacontinente As Boolean) As Integer
        Dim ExisteEscalao As Integer = 0

        Dim strSql As String = "SELECT PK_Escalao FROM S_Escaloes WHERE FK_NivelEnsino = " & idnivelensino
        strSql &= " AND AnoLectivo = " & AnoLetivo
        ' Abreviatura is passed as a parameter. A True flag matches any non-zero Continente, and
        ' False matches only 0.
        strSql &= " AND Abreviatura = @abv AND Continente " & If(escolacontinente, "<>", "=") & " 0"

        Dim DT As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, strSql, SQL.Parameter("abv", abv))

        ' When several rows match, only the first one returned is used.
        ExisteEscalao = If(DT.Rows.Count > 0, DT.Rows(0).Try("PK_Escalao", 0), 0)

        Return ExisteEscalao
    End Function

    ''' <summary>
    ''' Inserts one S_Escaloes row for FK_Escola 1 and the same ano lectivo the lookup uses, with
    ''' the nível and the fields taken from r.
    ''' </summary>
    Private Sub CriaEscalao(idnivelensino As Integer, r As Escalao, escolacontinente As Boolean)

        Dim strSQL As String = "INSERT INTO S_Escaloes (FK_Escola, AnoLectivo, FK_NivelEnsino, Abreviatura, Descricao, LimiteMinimo, LimiteMaximo, Ordem, EscalaoParaDeficientes, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, Continente, EscalaoAbonoFamilia, Disponivel) "
        ' Abreviatura and Descricao go in as parameters. The limits, ordem and the deficientes
        ' flag, written as 1 or 0, are concatenated into the text.
        strSQL &= "VALUES(1, 2014 , " & idnivelensino & ", @Abreviatura_Escalao, @Descricao_Escalao, " & r.Limite_Minimo & ", " & r.Limite_Maximo & ", " & r.Ordem_Escalao & ", " & If(r.Escalao_Deficientes, 1, 0)
        ' Continente is written as 1 or 0 from the flag, which is what ProcuraEscalaoCriado
        ' filters on when it reads the new row back.
        strSQL &= ", GETDATE(), 'INOVAR+AZ 2009.148', GETDATE(), 'INOVAR+AZ 2009.148', " & If(escolacontinente, 1, 0) & ", " & r.Escalao_AbonoFamilia & ", " & If(r.Escalao_Disponivel, 1, 0) & ")"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, strSQL, SQL.Parameter("Abreviatura_Escalao", r.Abreviatura_Escalao), SQL.Parameter("Descricao_Escalao", r.Descricao_Escalao))

    End Sub

    ''' <summary>
    ''' Returns the PK of the first S_BonificacoesEscaloes row for this year, bonificação and
    ''' escalão, or 0 when there is none.
    ''' </summary>
    Private Function ProcuraBonificacaoCriada(idano As Integer, idbon As Integer, idescalao As Integer) As Integer
        Dim ExisteBonificaçao As Integer = 0

        Dim strSQL As String = "SELECT PK_BonificacaoEscalao FROM S_BonificacoesEscaloes WHERE FK_Ano = " & idano
        ' The bonificação id is placed inside quotes here, while the year and escalão ids are not.
        strSQL &= " AND FK_Bonificacao = '" & idbon & "' AND FK_Escalao = " & idescalao

        Dim DT As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, strSQL, SQL.EmptyParam)

        ExisteBonificaçao = If(DT.Rows.Count > 0, DT.Rows(0).Try("PK_BonificacaoEscalao", 0), 0)

        Return ExisteBonificaçao

    End Function

    ''' <summary>
    ''' Holds the values of one escalão. CriaEscalao reads the abreviatura, descrição, both limits,
    ''' ordem, deficientes flag, abono família and disponível, and the loop matches rows by the
    ''' abreviatura.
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

        ''' <summary>
        ''' The 15 arguments map one to one, in order, onto the properties. Callers rely on this
        ''' position order because they pass plain literals.
        ''' </summary>
        Public Sub New(PKEscalao As Integer, FKEscola As Integer, AnoLectivo As Integer, FKNivelEnsino As Integer, NomeNivelEnsino As String, AbreviaturaEscalao As String, _
                       DescricaoEscalao As String, LimiteMinimo As Double, LimiteMaximo As Double, OrdemEscalao As Integer, EscalaoDeficientes As Boolean, _
                       LimiteMinimoInicial As Double, LimiteMaximoInicial As Double, EscalaoAbonoFamilia As Integer, EscalaoDisponivel As Boolean)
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

#End Region

End Class

End Namespace
