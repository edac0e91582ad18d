' Adds one university row to ME_Universidades in the Pessoal database, at most once. ChildRun
' exits if Versao already holds Version(). It also exits if any row matches either the code or the
' name. Only otherwise does it insert the pair. Run passes control to MotherRun of PessoalHelper.
Imports InovarMais.Core

Namespace LorroTix
    Friend Class Pessoal_2013474
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.474"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 13, 11, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.474"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim sSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
            Dim Tb = SQL.Q([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Version", Version))
            ' The version guard uses Version(), "2013.474", so a recorded run stops before the
            ' university lookup.
            If Tb.Rows.Count > 0 Then Exit Sub

            Dim vCodigo As String = "1400"
            Dim vUniversidade As String = "Universidade Aberta"

            ' Because of the OR, a match on the code alone or the name alone is enough to skip the
            ' insert. A row with this code under another name is left as it is, and so is the
            ' reverse.
            sSql = "SELECT PK_Universidade FROM ME_Universidades WHERE (Codigo = @Codigo) OR (Universidade = @Universidade)"
            Tb = SQL.Q([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Codigo", vCodigo), SQL.Parameter(Of String)("Universidade", vUniversidade))
            If Tb.Rows.Count > 0 Then Exit Sub

            sSql = "INSERT INTO ME_Universidades (Codigo, Universidade, Tipo) VALUES (@Codigo, @Universidade, 1)"
            ' Tipo is written as the literal 1 in the SQL text. Only the code and the name are
            ' parameters.
            SQL.X([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Codigo", vCodigo), SQL.Parameter(Of String)("Universidade", vUniversidade))
        End Sub

    End Class
End Namespace
