' Inserts two positions from DL 54/2018 into the cargo/situation table of the Pessoal database
' through DALPESSOAL.ActualizacoesMISI.InsereRegistoTabelaCargoSituacaoPD. Both calls pass 215,
' 'S' and True and differ only in their description. The inserts are skipped once Versao lists
' Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013169 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.169"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 10, 15, 16, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.169"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        If ds.Rows.Count > 0 Then Return

        ' Novo campos para Lei 54/2018 
        DALPESSOAL.ActualizacoesMISI.InsereRegistoTabelaCargoSituacaoPD(215, "Equipa multidisciplinar de apoio à educação inclusiva (art.º 12.º DL 54/2018)", "S", True)
        ' The two descriptions differ by article: 12.º for the multidisciplinary team and 13.º for
        ' the learning support centre.
        DALPESSOAL.ActualizacoesMISI.InsereRegistoTabelaCargoSituacaoPD(215, "Centro de apoio à aprendizagem (art.º 13.º DL 54/2018)", "S", True)

    End Sub

End Class
End Namespace
