' Update step for the personnel data that adds one bank record and links an existing absence type
' to a pair of codes. The ChildRun override does its work only when Versao lacks this version. The
' link depends on the lookup just before it.
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Namespace LorroTix
Friend Class Pessoal_2013327
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.327"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.bd_pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 10, 24, 10, 56, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2013.327"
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

        ActualizacoesFuncoes.CriaNovoRegistoBP_Bancos("5810", "FINANCIERE DES PAIEMENTS ELECTRONIQUE SAS - SUCURSAL EM PORTUGAL")
        ' Looks up the absence by the number and description shown. A result of 0 is treated as
        ' not found.
        Dim PkFaltaAtualizar As Integer = ActualizacoesFuncoes.GetPKFalta(11, "DOENÇA PROLONGADA")
        If PkFaltaAtualizar <> 0 Then
            ' Skipped when the lookup returned 0, so a database without that absence gets no link
            ' at all rather than one pointing at key 0. _LogVersao tags the new record with this
            ' step.
            ActualizacoesFuncoes.CriaNovoRegistoLigacaoFaltasAIRC(PkFaltaAtualizar, "800", "054", _LogVersao)
        End If

    End Sub


End Class
End Namespace
