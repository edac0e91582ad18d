' Adds RequisitoParaProgressao to PessoalHabilitacoes and sets it for a fixed list of Habilitacao
' values, then adds two flags to RegBioAccaoFormacao. Everything runs only while this version is
' missing from Versao. The column is created before the UPDATE that writes it.
Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013354
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.354"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=7, day:=1, hour:=12, minute:=55, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.354"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        ' Nothing below runs once this version appears in Versao.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        CriaCampo("RequisitoParaProgressao", "PessoalHabilitacoes", "BIT NULL", "0")
        ' Only rows whose Habilitacao is 4, 5, 14, 15 or 16 are set to 1. Every other row is left
        ' as it is.
        sql = "UPDATE PessoalHabilitacoes SET RequisitoParaProgressao = 1 WHERE (Habilitacao in (4, 5, 14, 15, 16)) "
        Core.SQL.X(Core.Shared.BdItem.Pessoal, sql, Core.SQL.EmptyParam)

        ' Unlike the column above, these two flags pass "1" as their default.
        CriaCampo("CumpreArtigo_8", "RegBioAccaoFormacao", "BIT NULL", "1")
        CriaCampo("CumpreArtigo_9", "RegBioAccaoFormacao", "BIT NULL", "1")

    End Sub

End Class
End Namespace
