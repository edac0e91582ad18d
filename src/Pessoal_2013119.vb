Namespace LorroTix
Friend Class Pessoal_2013119
    Inherits PessoalHelper
    Implements IUpdateBD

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
            Return New Date(2018, 1, 9, 16, 20, 0)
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


        ' The same pair of fields goes into each table under different column names. The type has
        ' no NULL clause and the default is quoted text.
        CriaCampo("CentroSaudeCodigo", "JustificacoesWeb", "VARCHAR(50)", "''")
        CriaCampo("CentroSaudeDescricao", "JustificacoesWeb", "VARCHAR(255)", "''")
        CriaCampo("CSaudeCodigo", "ComunicacaoFaltas", "VARCHAR(50)", "''")
        CriaCampo("CSaudeDescricao", "ComunicacaoFaltas", "VARCHAR(255)", "''")

    End Sub

    Overrides Function Version() As String
        Return "2013.119"
    End Function
#End Region

End Class
End Namespace
