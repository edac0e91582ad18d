Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013353
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.353"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=6, day:=27, hour:=14, minute:=15, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.353"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        ' Skip once this version is recorded in Versao.
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        ' Classificacao is text on RegBioAccaoFormacao, defaulting to the empty SQL literal ''.
        CriaCampo("Classificacao", "RegBioAccaoFormacao", "VARCHAR(50) NULL", "''")

    End Sub

End Class
End Namespace
