' Ensures a bonus named Visitas de estudo exists in S_Bonificacoes and links it, with Valor 0, to
' every scale and year pair that already has some bonus from school year 2020 onward, as Gallerex
' update step 2009.201. ChildRun looks the bonus up by name, creates it when absent, and stops if
' it still has no key. AssociaBonificacoesEscaloes then compares the pairs already linked to this
' bonus against all linked pairs and inserts only the missing ones, in batches.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Query_Logic

Namespace LorroTix
Friend Class Gallerex_2009201
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.201"


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex

        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 9, 9, 15, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2009.201"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim NomeBonificacao As String = "Visitas de estudo"
        Dim PkBonificacao As Integer = GetPkBonificacao(NomeBonificacao)
        ' A key of 0 means not found, because GetPkBonificacao returns 0 when no row matches.
        If PkBonificacao = 0 Then
            PkBonificacao = CriaBonificacao(NomeBonificacao)
        End If

        ' A key still at 0 means the inserted row could not be found again by name, so no links
        ' are attempted with that key.
        If PkBonificacao = 0 Then Exit Sub

        AssociaBonificacoesEscaloes(PkBonificacao)
    End Sub

    Private Function GetPkBonificacao(NomeBonificacao As String) As Integer
        Dim SQL As String

        SQL = "SELECT PK_Bonificacao FROM S_Bonificacoes WHERE Bonificacao='" & NomeBonificacao & "'"

        Dim dt As DataTable = Core.SQL.Q([Shared].BdItem.Gallerex, SQL)

        If dt.Rows.Count = 0 Then
            Return 0
        Else
            ' When several rows share the name, the key of the first returned row is used.
            Return dt.Rows(0).Try("PK_Bonificacao", 0)
        End If

    End Function

    Private Function CriaBonificacao(NomeBonificacao As String) As Integer
        Dim SQL As String

        SQL = "INSERT INTO S_Bonificacoes (FK_Escola,TipoBonificacao,Percentagem,Bonificacao,Ordem,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) VALUES (1,6,0,'{0}',6,GETDATE(),'{1}',GETDATE(),'{1}')"
        ' Both {1} placeholders take _LogVersao, so CreatedBy and ModifiedBy get the same label.
        ' The third argument is not referenced by the format.
        SQL = SQL.FormatWith(NomeBonificacao, _LogVersao, _LogVersao)
        Core.SQL.X([Shared].BdItem.Gallerex, SQL)

        ' The key is read back by name rather than taken from the insert, so the result depends on
        ' the name being found again right after the insert.
        Return GetPkBonificacao(NomeBonificacao)
    End Function

    Private Sub AssociaBonificacoesEscaloes(PkBonificacao As Integer)

        'Buscar os escales e anos já associdados
        Dim Sql As String = "SELECT FK_Escalao,FK_Ano FROM S_BonificacoesEscaloes INNER JOIN S_Escaloes ON PK_Escalao=FK_Escalao WHERE AnoLectivo>=2020 AND FK_Bonificacao=" & PkBonificacao
        Dim dt As DataTable = Core.SQL.Q([Shared].BdItem.Gallerex, Sql)
        Dim Existe As New HashSet(Of String)

        For Each Row As DataRow In dt.Rows
            Dim FKEscalao As Integer = Row.Try("FK_Escalao", 0)
            Dim FKAno As Integer = Row.Try("FK_Ano", 0)

            Dim Chave As String = FKEscalao & "#" & FKAno

            If Not Existe.Contains(Chave) Then
                Existe.Add(Chave)
            End If
        Next

        ' Every distinct pair linked to any bonus in those years is a candidate. For example, if
        ' 12#3 and 14#3 appear and only 12#3 is in Existe, one insert is built, for 14#3.
        Sql = "SELECT DISTINCT FK_Escalao,FK_Ano FROM S_BonificacoesEscaloes INNER JOIN S_Escaloes ON PK_Escalao=FK_Escalao WHERE AnoLectivo>=2020"
        dt = Core.SQL.Q([Shared].BdItem.Gallerex, Sql)
        Dim lst As New List(Of String)

        For Each Row As DataRow In dt.Rows
            Dim FKEscalao As Integer = Row.Try("FK_Escalao", 0)
            Dim FKAno As Integer = Row.Try("FK_Ano", 0)

            Dim Chave As String = FKEscalao & "#" & FKAno

            If Existe.Contains(Chave) Then
                Continue For
            End If

            Sql = "INSERT INTO S_BonificacoesEscaloes (FK_Escalao,FK_Ano,FK_Bonificacao,Valor,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) VALUES ({0},{1},{2},0,GETDATE(),'{3}',GETDATE(),'{3}')"
            Sql = Sql.FormatWith(FKEscalao, FKAno, PkBonificacao, _LogVersao)

            lst.Add(Sql)
        Next

        ' The statements are grouped through GetSplittedList with 200, and each group is sent as
        ' one newline-joined batch instead of one call per insert.
        Dim CmdSplit = Me.GetSplittedList(lst, 200)

        For Each cmds In CmdSplit
            ' An empty parameter list is passed because every value is already embedded in the SQL
            ' text. The value 6000 is the timeout argument.
            Core.SQL.X([Shared].BdItem.Gallerex, String.Join(vbNewLine, cmds), 6000, New List(Of SqlParameter))
        Next

    End Sub

End Class
End Namespace
