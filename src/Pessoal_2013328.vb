' Update step for the personnel data that prepares retroactive-pay storage: two year and month
' columns on VencimentosBase and a new detail table, VencimentosBaseRetroAltPosRemun. ChildRun
' exits when Versao already lists this version. Step 2013.332 later renames the two columns and
' adds a flag column to the table, so that step relies on this one having run first.
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Namespace LorroTix
Friend Class Pessoal_2013328
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.328"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.bd_pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 10, 30, 20, 55, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2013.328"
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

        ' Both columns are nullable INT, with 0 passed as the default argument.
        CriaCampo("AnoInicioRetroativoAltPosRemun", "VencimentosBase", "INT NULL", 0)
        CriaCampo("MesInicioRetroativoAltPosRemun", "VencimentosBase", "INT NULL", 0)

        ' Ten columns keyed by name. The first four INT types are written without the NULL suffix
        ' that the amount and bit-flag columns carry.
        Dim TabNam As New Dictionary(Of String, String)
        TabNam("Fk_VencimentoBase") = "INT"
        TabNam("AnoDoRetroativo") = "INT"
        TabNam("MesDoRetroativo") = "INT"
        TabNam("IndiceMesRetroativo") = "INT"
        TabNam("VencBaseDoMesRetroativo") = "FLOAT NULL"
        TabNam("ValorRetroativo") = "FLOAT NULL"
        TabNam("SubFerias") = "BIT NULL"
        TabNam("SubNatal") = "BIT NULL"
        TabNam("RegistoManual") = "BIT NULL"
        TabNam("AlteracaoManual") = "BIT NULL"

        CriaTabela("VencimentosBaseRetroAltPosRemun", TabNam, "PK_VencimentoBaseRetroAlPosRemun")

    End Sub


End Class
End Namespace
