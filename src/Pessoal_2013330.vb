' Update step for the personnel data that creates D_TipoCategoriaDocumento, a table holding a
' category name and an active flag. The ChildRun override exits when Versao already lists this
' version. Otherwise it passes the two-column map and the key name to CriaTabela.
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Namespace LorroTix
Friend Class Pessoal_2013330
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.330"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.bd_pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 11, 6, 12, 15, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2013.330"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        '######################################################################
        'VERIFICA SE A VERSAO JA FOI EXECUTADA ANTERIORMENTE - NAO ALTERAR
        Dim SqlVersao As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SqlVersao, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        Dim TabNam As New Dictionary(Of String, String)
        ' Both columns allow nulls, so a row can hold a null Ativa rather than 0 or 1, and code
        ' that reads the flag must handle that case.
        TabNam("TipoCategoria") = "VARCHAR(120) NULL"
        TabNam("Ativa") = "BIT NULL"
        CriaTabela("D_TipoCategoriaDocumento", TabNam, "PK_TipoCategoriaDocumento")

    End Sub


End Class
End Namespace
