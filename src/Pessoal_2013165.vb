' Registers one organ type, 'Presidente da Comissão Administrativa Provisória', in the Pessoal
' database through DALPESSOAL.ActualizacoesFuncoes.CriaNovoTipoOrgao. Run hands off to MotherRun.
' ChildRun exits early when Versao already has a row for Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013165 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.165"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 8, 2, 16, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.165"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        If ds.Rows.Count > 0 Then Return

        ' Runs only when the version check above found no row, so the type is registered at most
        ' once per database through this step.
        DALPESSOAL.ActualizacoesFuncoes.CriaNovoTipoOrgao(12, "Presidente da Comissão Administrativa Provisória", 12)

    End Sub

End Class
End Namespace
