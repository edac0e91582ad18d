' Inserts one bank into BP_Bancos of the Pessoal database unless the update has already been
' recorded or the bank code exists. Run passes control to MotherRun of PessoalHelper. ChildRun
' queries Versao for Version(), then queries BP_Bancos by code. It inserts code and designation
' only when both queries return no rows.
Imports InovarMais.Core

Namespace LorroTix
    Friend Class Pessoal_2013477
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.477"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 23, 11, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.477"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Dim sSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
            Dim tb As DataTable = SQL.Q([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Version", Version))
            ' A Versao row for "2013.477" stops the whole update before the bank lookup.
            If tb.Rows.Count > 0 Then Exit Sub

            Dim vCodigo As String = "2103"
            Dim vDesignacao As String = "UNICAJA BANCO, S.A."

            sSql = "SELECT PK_BPBanco FROM BP_Bancos WHERE (Codigo = @Codigo)"
            tb = SQL.Q([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Codigo", vCodigo))
            ' The duplicate check uses the code alone. An existing row with this code keeps its
            ' designation unchanged, even if that designation differs.
            If tb.Rows.Count > 0 Then Exit Sub

            sSql = "INSERT INTO BP_Bancos (Codigo, Designacao) VALUES (@Codigo, @Designacao)"
            ' SQL.X runs the insert with both values bound as string parameters rather than joined
            ' into the SQL text.
            SQL.X([Shared].BdItem.Pessoal, sSql,
                 SQL.Parameter(Of String)("Codigo", vCodigo),
                 SQL.Parameter(Of String)("Designacao", vDesignacao))

        End Sub

    End Class
End Namespace
