' Update step for the personnel data that creates EscolaExerceClassifOrg: a Fk_EscolaExerce
' integer, a NIF text column and five short code columns. ChildRun stops early when Versao already
' holds this version, so this step creates the table at most once.
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Namespace LorroTix
Friend Class Pessoal_2013329
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.329"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.bd_pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 11, 3, 11, 35, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2013.329"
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

        ' Every column here allows nulls, so a row may be stored with only its key set. NIF is
        ' wider than the five code columns, at VARCHAR(50) against VARCHAR(10).
        Dim TabNam As New Dictionary(Of String, String)
        TabNam("Fk_EscolaExerce") = "INT NULL"
        TabNam("NIF") = "VARCHAR(50) NULL"
        TabNam("CodME") = "VARCHAR(10) NULL"
        TabNam("CodSE") = "VARCHAR(10) NULL"
        TabNam("CodCAP") = "VARCHAR(10) NULL"
        TabNam("CodDiv") = "VARCHAR(10) NULL"
        TabNam("CodSub") = "VARCHAR(10) NULL"
        ' PK_EscolaExerceClassifOrg is passed separately as the primary-key column name.
        CriaTabela("EscolaExerceClassifOrg", TabNam, "PK_EscolaExerceClassifOrg")

    End Sub


End Class
End Namespace
