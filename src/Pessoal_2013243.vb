' Version "2013.243" update for the Pessoal database. When the Versao table has no row for that
' version, ChildRun adds the nullable integer column FonteFinanciamentoExtra to
' VencimentosAnoMesActivo through the inherited CriaCampo, passing "0" as the fourth argument.
Namespace LorroTix
Friend Class Pessoal_2013243
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Upd Methods"

    Private _LogVersao As String = "Atualização 2013.243"

#End Region


    Public Overrides Function Version() As String
        Return "2013.243"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 11, 24, 11, 30, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Pessoal
        Dim sql As String
        ' Version() supplies the string here, so changing its return value changes which Versao
        ' row blocks this update. A match skips the column work entirely.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        'Caso existe a versão, sai fora
        Dim dados As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        If dados.Rows.Count > 0 Then Exit Sub
        'Versão não existe, atualizar

        CriaCampo("FonteFinanciamentoExtra", "VencimentosAnoMesActivo", "INT NULL", "0")

    End Sub


End Class
End Namespace
