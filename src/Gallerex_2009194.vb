' Creates the bonus "Visitas de estudo" in S_Bonificacoes once. It then gives the bonus a
' zero-value row in S_BonificacoesEscaloes for each bracket and year pair used in school years
' from 2019 on. ChildRun stops if the bonus exists; otherwise it inserts it, reads its key back by
' name and calls AssociaBonificacoesEscaloes. That method collects the pairs the bonus already has
' and lists every distinct pair. It builds one INSERT for each missing pair and sends them in
' batches.
Imports System.Data.SqlClient
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Gallerex_2009194
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.194"

#Region "Events"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BD_SAS
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 10, 25, 17, 10, 0)
        End Get
    End Property

#End Region

#Region "Methods"

    Public Overrides Function Version() As String
        Return "2009.194"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim NomeBonificacao As String = "Visitas de estudo"
        Dim PkBonificacao As Integer = GetPkBonificacao(NomeBonificacao)
        ' A positive key means an earlier run created the bonus, so the bracket rows are skipped
        ' as well.
        If PkBonificacao > 0 Then Exit Sub

        PkBonificacao = CriaBonificacao(NomeBonificacao)
        ' A 0 means the inserted row could not be found by name, so no bracket rows are attached.
        If PkBonificacao = 0 Then Exit Sub

        AssociaBonificacoesEscaloes(PkBonificacao)

    End Sub

    ''' <summary>
    ''' Matches on the exact name and takes the first row, or returns 0 when there is none.
    ''' </summary>
    Private Function GetPkBonificacao(NomeBonificacao As String) As Integer

        Dim Query As String = "SELECT PK_Bonificacao FROM S_Bonificacoes WHERE Bonificacao='" & NomeBonificacao & "'"
        Dim dt As DataTable = SQL.Q(BD_SAS, Query, SQL.EmptyParam)

        If dt.Rows.Count = 0 Then Return 0
        Return dt.Rows(0).Try("PK_Bonificacao", 0)

    End Function

    Private Function CriaBonificacao(NomeBonificacao As String) As Integer

        Dim Query As String = "INSERT INTO S_Bonificacoes (FK_Escola,TipoBonificacao,Percentagem,Bonificacao,Ordem,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) " &
            "VALUES (1,6,0,'{0}',6,GETDATE(),'{1}',GETDATE(),'{1}')"

        Query = Query.FormatWith(NomeBonificacao, _LogVersao, _LogVersao)

        SQL.X(BD_SAS, Query, SQL.EmptyParam)

        Return GetPkBonificacao(NomeBonificacao)

    End Function

    Private Sub AssociaBonificacoesEscaloes(PkBonificacao As Integer)

        ' Gets the pairs already linked to this bonus, keyed as strings; for example, bracket 3
        ' and year 7 give "3#7". Right after creation this is normally empty, but it stops
        ' duplicate rows for pairs that already exist.
        Dim Query As String = "SELECT FK_Escalao,FK_Ano FROM S_BonificacoesEscaloes " &
            "INNER JOIN S_Escaloes ON PK_Escalao=FK_Escalao " &
            "WHERE AnoLectivo>=2019 AND FK_Bonificacao=" & PkBonificacao
        Dim dt As DataTable = SQL.Q(BD_SAS, Query, SQL.EmptyParam)

        Dim HashEscaloesAno As New HashSet(Of String)

        Dim FkEscalao, FkAno As Integer

        For Each dr As DataRow In dt.Rows
            FkEscalao = dr.Try("FK_Escalao", 0)
            FkAno = dr.Try("FK_Ano", 0)
            Dim KeyStr As String = FkEscalao & "#" & FkAno
            If HashEscaloesAno.Contains(KeyStr) = False Then HashEscaloesAno.Add(KeyStr)
        Next

        'Obter Todos os combos escaloes/anos
        Query = "SELECT DISTINCT FK_Escalao,FK_Ano FROM S_BonificacoesEscaloes " &
                    "INNER JOIN S_Escaloes ON PK_Escalao=FK_Escalao " &
                    "WHERE AnoLectivo>=2019"
        dt = SQL.Q(BD_SAS, Query, SQL.EmptyParam)

        Dim ListaAInserir As New List(Of String)

        Dim FkEscalaoComb, FkAnoComb As Integer

        For Each dr As DataRow In dt.Rows

            FkEscalaoComb = dr.Try("FK_Escalao", 0)
            FkAnoComb = dr.Try("FK_Ano", 0)
            Dim KeyStr As String = FkEscalaoComb & "#" & FkAnoComb

            ' Only pairs without a row for this bonus get an INSERT, and each new row has Valor 0.
            If HashEscaloesAno.Contains(KeyStr) = True Then Continue For

            Query = "INSERT INTO S_BonificacoesEscaloes (FK_Escalao,FK_Ano,FK_Bonificacao,Valor,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) " &
                  "VALUES ({0},{1},{2},0,GETDATE(),'{3}',GETDATE(),'{3}')"

            Query = Query.FormatWith(FkEscalaoComb, FkAnoComb, PkBonificacao, _LogVersao)

            ListaAInserir.Add(Query)

        Next

        'Inserir em segmentos de 200
        Dim ListSegmentos = Me.GetSplittedList(ListaAInserir, 200)

        ' Each batch is one string of statements joined by line breaks. For example, 450 missing
        ' pairs go out as batches of 200, 200 and 50, and with no missing pairs nothing is
        ' executed.
        For Each ListSeg In ListSegmentos
            SQL.X(BD_SAS, String.Join(vbCrLf, ListSeg), 6000, New List(Of SqlParameter))
        Next

    End Sub

#End Region

End Class
End Namespace
