Namespace LorroTix
Friend Class Pessoal_2013117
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
            Return New Date(2017, 12, 28, 23, 10, 0)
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


        '[MeiaJornada] BIT NULL
        sql = "UPDATE Pessoal SET RemuneracaoTransitoria = 580 WHERE (RemuneracaoTransitoria IN (485, 450, 505, 530, 532.08, 557)) AND (Activo <> 0)"
        ' Only active staff change. For example, a Pessoal row at 532.08 with Activo 1 becomes
        ' 580, while the same row with Activo 0 keeps 532.08.
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        sql = "UPDATE Escaloes SET Vencimento = 580 WHERE (Vencimento IN (485, 450, 505, 530, 557)) AND (Adicional = 1)"
        ' Escaloes rows at 485, 450, 505, 530 or 557 change only when Adicional is 1. The value
        ' 532.08 is handled by the next statement.
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        sql = "UPDATE Escaloes SET Vencimento = 580 WHERE (Vencimento IN (532.08)) "
        ' Rows at 532.08 are set to 580 whatever their Adicional value is.
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        sql = "UPDATE Pessoal SET EmailInstitucional = Email WHERE  (ISNULL(EmailInstitucional, '') = '') AND (ISNULL(EMAIL, '') <> ''); "
        sql += "UPDATE Pessoal SET TelemovelInstitucional = Telemovel WHERE  (ISNULL(TelemovelInstitucional, '') = '') AND (ISNULL(Telemovel, '') <> '') "
        ' Both updates run as one batch. Each fills only an empty or null institutional value, and
        ' only from a non-empty source, so existing institutional data is kept.
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        CriaCampo("MeiaJornada", "PessoalTempoServico", "BIT NULL", 0)

    End Sub

    Overrides Function Version() As String
        Return "2013.117"
    End Function
#End Region

End Class
End Namespace
