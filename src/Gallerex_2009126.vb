' Reworks the S_Escaloes tiers of the Gallerex database for every school year above 2012. For each
' year it first renames the continent special-needs tier NEE to NEEA. It then creates one NEEB
' tier per teaching level, copies the NEEA bonus rows to NEEB with zero value, and renumbers the
' POPH tiers' Ordem. The rename must come first, because CriaEscalaoNEEB reads the NEEA rows to
' find the bonuses it copies. Each step checks for existing rows before writing, so running it
' again for a year that already has NEEA or NEEB leaves that step unchanged.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports Providers = LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers

Namespace LorroTix
Friend Class Gallerex_2009126
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim query As String

        query = "select Ano "
        query &= "from D_AnoLectivo "
        query &= "Where Ano > 2012"
        ' The distinct Ano values are turned into a list of integers; if no year is above 2012 the
        ' loop below runs zero times.
        Dim anos As List(Of Integer) = CType(DataTables.Distinct(SQL.Q(Providers.Gallerex, query, SQL.EmptyParam), "Ano"), IEnumerable(Of Integer)).ToList
        For Each a In anos   ' obtem todos os anos letivos a partir de 2013
            ' Order matters: NEEB bonuses are cloned from NEEA rows, which exist only after this
            ' rename.
            AlteraNomeEscalaoNEE(a)
            CriaEscalaoNEEB(a)
        Next

    End Sub

    Public Overrides Function Version() As String
        Return "2009.126"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 20, 11, 0, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Private Sub AlteraNomeEscalaoNEE(ByVal anolectivo As Integer)

        Dim c As Boolean
        Dim query As String

        query = "select distinct PK_Escalao "
        query &= "from S_Escaloes "
        query &= $"Where AnoLectivo = {anolectivo} and Continente <> 0  and EscalaoParaDeficientes <> 0 and Abreviatura = 'NEE'"
        ' Only whether rows exist matters; with no continent special-needs NEE tier for the year
        ' there is nothing to rename.
        c = SQL.Q(Providers.Gallerex, query, SQL.EmptyParam).Rows.Count > 0 ' obtem id do escalao NEE do ano e da escola continente
        If Not c Then Exit Sub

        ' se a abreviatura Ja estiver NEEA sai
        ' Se estiver NEE muda para NEEA

        query = "select distinct PK_Escalao "
        query &= "from S_Escaloes "
        query &= $"Where AnoLectivo = {anolectivo} and Continente <> 0  and EscalaoParaDeficientes <> 0 and Abreviatura = 'NEEA'"
        Dim existeNEEA = SQL.Q(Providers.Gallerex, query, SQL.EmptyParam).Rows.Count > 0 ' obtem id do escalao NEEA do ano e da escola continente
        ' Skipping when NEEA already exists stops a second run from producing two NEEA tiers in
        ' the same year.
        If existeNEEA Then Exit Sub

        ' The UPDATE changes only abbreviation and description, so the renamed rows keep their
        ' PK_Escalao and their existing S_BonificacoesEscaloes rows stay attached.
        query = "UPDATE S_Escaloes SET Abreviatura = 'NEEA' , Descricao = 'Escalão NEEA' " &
              $"Where AnoLectivo = {anolectivo} and Continente <> 0  and EscalaoParaDeficientes <> 0 and Abreviatura = 'NEE'"
        SQL.X(Providers.Gallerex, query, SQL.EmptyParam)

    End Sub

    Private Sub CriaEscalaoNEEB(ByVal anolectivo As Integer)

        Dim c As Boolean
        Dim query As String

        ' cria o NNEB e as bonificações do NNEB

        query = "select distinct PK_Escalao "
        query &= "from S_Escaloes "
        query &= $"Where AnoLectivo = {anolectivo} and Continente <> 0  and EscalaoParaDeficientes <> 0 and Abreviatura = 'NEEB'"
        ' The presence of any continent NEEB tier for the year ends the whole routine, including
        ' the bonus copy and Ordem renumbering below.
        c = SQL.Q(Providers.Gallerex, query, SQL.EmptyParam).Rows.Count > 0 ' se ja existir NNEB sai da rotina
        If c Then Exit Sub

        query = "select distinct FK_NivelEnsino "
        query &= "from S_Escaloes "
        query &= $"where AnoLectivo = {anolectivo} and Continente <> 0  and EscalaoParaDeficientes <> 0"
        ' Each distinct teaching level that has any continent special-needs tier this year gets
        ' exactly one new NEEB row.
        Dim idnivelensino As List(Of Integer) = CType(DataTables.Distinct(SQL.Q(Providers.Gallerex, query, SQL.EmptyParam), "FK_NivelEnsino"), IEnumerable(Of Integer)).ToList

        For Each id In idnivelensino
            query = "INSERT INTO S_Escaloes (FK_Escola, AnoLectivo, FK_NivelEnsino, Abreviatura, Descricao, LimiteMinimo, LimiteMaximo, Ordem, EscalaoParaDeficientes,  CreatedBy, CreatedOn, Continente, EscalaoAbonoFamilia, Disponivel) "
            ' New rows are fixed to FK_Escola 1, zero limits, Ordem 4, special-needs and continent
            ' flags set to 1, EscalaoAbonoFamilia 2 and Disponivel 0.
            query &= $"VALUES (1, {anolectivo}, {id}, 'NEEB', 'Escalão NEEB', 0, 0, 4, 1,  'GALMELIO+AZ', GETDATE(), 1, 2, 0 );"
            SQL.X(Providers.Gallerex, query, SQL.EmptyParam)
        Next

        ' obtem ids dos escaloes NNEA e NNEB por cada nivel de ensino
        Dim s As String
        ' The prefix ends with an opening quote, so each query below appends the abbreviation and
        ' the closing quote itself.
        s = "select Distinct PK_Escalao, FK_NivelEnsino " &
           "from S_Escaloes " &
           $"Where AnoLectivo = {anolectivo} and Abreviatura = '"
        ' Unlike the earlier lookups, these two queries do not filter on Continente, so t1 and t2
        ' hold the NEEB and NEEA rows of the year for every continent flag.
        Dim t1 = SQL.Q(Providers.Gallerex, s & "NEEB'", SQL.EmptyParam)
        Dim t2 = SQL.Q(Providers.Gallerex, s & "NEEA'", SQL.EmptyParam)

        For Each r2 As DataRow In t2.Rows
            Dim id = CInt(r2("PK_Escalao"))
            Dim niv = CInt(r2("FK_NivelEnsino"))
            ' Pairs each NEEA row with the NEEB row of the same teaching level. For example, NEEA
            ' 40 at level 3 with NEEB 57 at level 3 gives idnevo 57. With no match, idnevo stays
            ' 0.
            Dim rs As DataRow() = t1.Select("FK_NivelEnsino = " & niv)
            Dim idnevo = 0
            If rs.Length > 0 Then
                idnevo = rs(0).Try("PK_Escalao", 0)
            End If

            ' Copies every bonus row of escalão {1} (the NEEA tier) into escalão {0} (its NEEB
            ' partner), keeping FK_Ano and FK_Bonificacao but setting Valor to 0.
            Const _BqBon As String = "insert into S_BonificacoesEscaloes (FK_Ano, FK_Bonificacao, FK_Escalao, Valor, createdon) " &
                   "select FK_Ano, FK_Bonificacao, {0} , 0, GETDATE() " &
                   "from S_BonificacoesEscaloes " &
                   "where FK_Escalao = {1}"
            SQL.X(Providers.Gallerex, String.Format(_BqBon, idnevo, id), 60, New List(Of SqlParameter))

        Next

        ' actualiza a columna ordem do POPHA e do POPHB
        Dim strsql As String
        ' One batch sets Ordem 5, 6 and 7 for POPHA, POPHB and POPHS of the year across all levels
        ' and continent flags, which places them after NEEB's Ordem 4.
        strsql = "update S_Escaloes SET Ordem = 5 where Abreviatura = 'POPHA' and AnoLectivo = " & anolectivo & "; " &
              "update S_Escaloes SET Ordem = 6 where Abreviatura = 'POPHB' and AnoLectivo = " & anolectivo & "; " &
              "update S_Escaloes SET Ordem = 7 where Abreviatura = 'POPHS' and AnoLectivo = " & anolectivo & "; "
        SQL.X(Providers.Gallerex, strsql, SQL.EmptyParam)

    End Sub

End Class
End Namespace
