' Adds the FaltasInjustifDescFerias column to PessoalTempoServico unless the Versao table already
' holds this update's version. Run hands off to the inherited MotherRun, and ChildRun carries the
' change.
Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013345
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.345"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=4, day:=23, hour:=10, minute:=25, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.345"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        ' A row for version 2013.345 in Versao means the column was already handled, so nothing
        ' more runs.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        ' The arguments are column, table, SQL type and default: here a nullable bit with "0" as
        ' the default.
        CriaCampo("FaltasInjustifDescFerias", "PessoalTempoServico", "BIT NULL", "0")

    End Sub

End Class
End Namespace
