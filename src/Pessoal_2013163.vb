' Creates the D_LicencaWeb table in the Pessoal database unless Versao already lists this version.
' ChildRun builds a dictionary mapping column names to SQL types and hands it to CriaTabela.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013163 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.163"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 7, 1, 11, 22, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.163"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        If ds.Rows.Count > 0 Then Return

        ' Keys are column names and values are their SQL types. Dictionary.Add throws on a
        ' duplicate key, so each column name can appear only once.
        Dim campos As New Dictionary(Of String, String)
        campos.Add("FK_Escola", "INT")
        campos.Add("Licenca", "TEXT")
        ' VARCHAR(50) caps the Versao column at 50 characters, while Licenca as TEXT has no such
        ' short limit.
        campos.Add("Versao", "VARCHAR(50)")

        CriaTabela("D_LicencaWeb", campos, "")

    End Sub

End Class
End Namespace
