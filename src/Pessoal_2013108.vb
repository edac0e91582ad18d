' Adds one CGA situation code record to the Pessoal database, and does so only once per version.
' Run passes the school key to the inherited MotherRun. The ChildRun override looks for this
' class's version string in the Versao table and creates the record only when no row is found.
Namespace LorroTix
Friend Class Pessoal_2013108
    Inherits PessoalHelper
    Implements IUpdateBD
    Private _LogVersao As String = "Atualizacao 2013.108"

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
            Return New Date(2017, 07, 25, 12, 05, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        ' Any matching Versao row means this version is already recorded, so the method returns
        ' without touching data.
        If dt.Rows.Count > 0 Then
            Return
        End If

        DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoCodigoSituacaoCGA("25", "Subsídio de refeição", "P")

    End Sub

    Overrides Function Version() As String
        Return "2013.108"
    End Function
#End Region

End Class
End Namespace
