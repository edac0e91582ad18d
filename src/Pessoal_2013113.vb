Namespace LorroTix
Friend Class Pessoal_2013113
    Inherits PessoalHelper
    Implements IUpdateBD
    Private _LogVersao As String = "Atualizacao 2013.113"

#Region "[Classe]"

#End Region

#Region "[Sobreposto]"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 25, 17, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        If dt.Rows.Count > 0 Then
            Return
        End If

        ' The last argument is a default written as SQL literal text. It is "0" for the three
        ' FLOAT columns and quoted text for the VARCHAR column.
        CriaCampo("ValorSFNEuro", "VencimentoOutraMoedaValor", "FLOAT NULL", "0")
        CriaCampo("ValorSFNMT", "VencimentoOutraMoedaValor", "FLOAT NULL", "0")
        CriaCampo("ValorReferenciaSFN", "VencimentoOutraMoedaValor", "FLOAT NULL", "0")
        CriaCampo("ValorReferenciaTipoSFN", "VencimentoOutraMoedaValor", "VARCHAR(50) NULL", "''")

    End Sub

    Overrides Function Version() As String
        Return "2013.113"
    End Function
#End Region

End Class
End Namespace
