' Changes the Tempos column of VencimentosBaseTipoFaltas to FLOAT NULL in the Pessoal database
' through the inherited AlterarTamanhoCampoNaTabela. ChildRun does this only when Versao holds no
' row for Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013170 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.170"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 11, 20, 12, 15, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.170"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        ' An existing Versao row means the column was already changed, and nothing more is done.
        If ds.Rows.Count > 0 Then Return

        ' Permite ter mais que uma referencia com o mesmo valor 
        AlterarTamanhoCampoNaTabela("VencimentosBaseTipoFaltas", "Tempos", "FLOAT NULL")

    End Sub


End Class
End Namespace
