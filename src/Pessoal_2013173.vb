' Adds FK_Desconto to E_EmailEnviado and creates the E_EmailEnviadoGuias table in the Pessoal
' database. ChildRun builds a dictionary mapping column names to SQL types and passes it to
' CriaTabela with PK_EmailEnviadoGuia as the third argument. Nothing runs when Versao already has
' a row for Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013173 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.173"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 6, 14, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.173"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        If ds.Rows.Count > 0 Then Return

        Me.CriaCampo("FK_Desconto", "E_EmailEnviado", "INT NULL", "0")

        ' Filled through the indexer, so setting the same name twice keeps the last type instead
        ' of throwing as Add would.
        Dim campos As New Dictionary(Of String, String)
        campos("Fk_EmailEnviado") = "INT"
        campos("Ano") = "INT"
        campos("Mes") = "INT"
        campos("FK_GuiaVencimento") = "INT"
        campos("ValorGuia") = "FLOAT"
        campos("NumeroGuia") = "INT"
        ' DescricaoGuia is the only column whose type string explicitly includes NULL. The other
        ' columns pass the bare type.
        campos("DescricaoGuia") = "VARCHAR(255) NULL"
        CriaTabela("E_EmailEnviadoGuias", campos, "PK_EmailEnviadoGuia")

    End Sub

End Class
End Namespace
