Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013348
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.348"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=5, day:=10, hour:=10, minute:=50, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.348"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            ' Skip once this version is recorded in Versao.
            Exit Sub
        End If

        ' Extends the AA series on VencimentosDescontosIRS. Unlike the categories added in
        ' 2013.347, A23 gets only a Tributavel column.
        CriaCampo("TributavelA23AA", "VencimentosDescontosIRS", "FLOAT NULL", "0")

    End Sub

End Class
End Namespace
