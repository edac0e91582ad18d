' Adds one bank row to BP_Bancos in the Pessoal database unless this version or the bank code is
' already present. Run delegates to MotherRun. ChildRun checks Versao for Version() first, then
' looks up the bank code, and inserts code and designation only when both queries return no rows.
Imports InovarMais.Core

Namespace LorroTix
    Friend Class Pessoal_2013475
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.475"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 14, 12, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.475"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim sSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
            Dim Tb = SQL.Q([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Version", Version))
            ' A Versao row for "2013.475" ends the update before BP_Bancos is queried.
            If Tb.Rows.Count > 0 Then Exit Sub

            ' '-- Trade Republic Bank GmbH
            Dim vCodigo As String = "0286"
            Dim vDesignacao As String = "TRADE REPUBLIC BANK GMBH SUCURSAL EM PORTUGAL"

            ' Only the code is checked, so an existing row with this code keeps its current
            ' designation. A row with the same designation under another code does not block the
            ' insert.
            sSql = "SELECT PK_BPBanco FROM BP_Bancos WHERE (Codigo = @Codigo)"
            Tb = SQL.Q([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Codigo", vCodigo))
            If Tb.Rows.Count > 0 Then Exit Sub

            sSql = "INSERT INTO BP_Bancos (Codigo, Designacao) VALUES (@Codigo, @Designacao)"
            ' Both values are sent as string parameters, so the code keeps its leading zero.
            SQL.X([Shared].BdItem.Pessoal, sSql,
                 SQL.Parameter(Of String)("Codigo", vCodigo),
                 SQL.Parameter(Of String)("Designacao", vDesignacao))

        End Sub

    End Class
End Namespace
