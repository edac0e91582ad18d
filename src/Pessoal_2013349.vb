' Adds NumeroMesesIRSAA to VencimentosBase and, for each base record, fills it with the number of
' its VencimentosBaseRetroAltPosRemun rows flagged AnosAnteriores = 1. The grouped query yields
' one row per Fk_VencimentoBase, and the loop writes each count back with one UPDATE per record.
' The column is created before the loop because the UPDATE names it.
Imports InovarMais
Imports LorroTix.DALVENCIMENTO
Namespace LorroTix
Friend Class Pessoal_2013349
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.349"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=5, day:=10, hour:=12, minute:=50, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.349"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        ' Stops at once if this version is already in Versao, so the counts are not rewritten.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        CriaCampo("NumeroMesesIRSAA", "VencimentosBase", "INT NULL", "0")

        ' Counts rows per base record. For example, three flagged rows for one key give Total 3,
        ' which becomes that record's NumeroMesesIRSAA. Records with no flagged rows are left out
        ' of the result and not touched by the loop.
        sql = "select fk_vencimentobase, COUNT(fk_vencimentobase) AS Total "
        sql += "FROM VencimentosBaseRetroAltPosRemun "
        sql += "WHERE (AnosAnteriores = @Ano) "
        sql += "group by Fk_VencimentoBase"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Ano", 1))
        Dim total As Integer
        Dim pkVencimento As Integer
        ' From here tbVersao holds the counts, not the version lookup.
        For Each regist As DataRow In tbVersao.Rows
            total = Core.Extensions.Data.DataRows.Try(regist, "Total", 0)
            pkVencimento = Core.Extensions.Data.DataRows.Try(regist, "fk_vencimentobase", 0)
            sql = "UPDATE VencimentosBase SET NumeroMesesIRSAA = @Total WHERE (PK_VencimentoBase = @PK) "
            Core.SQL.X(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Total", total), Core.SQL.Parameter("PK", pkVencimento))
        Next

    End Sub

End Class
End Namespace
