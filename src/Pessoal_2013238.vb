' Data update for the Pessoal database, version "2013.238". ChildRun skips everything when Versao
' already lists this version, and it also stops when the school's NC value equals one fixed
' literal. Otherwise it looks up an absence type by code 14 and description and sets its
' parentality percentage type to 4, tagging the change with _LogVersao. The Imports supplies the
' Try extension used to read NC.
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
''' <summary>
''' Atualização 2013.238
''' </summary>
Friend Class Pessoal_2013238
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Upd Methods"

    Private _LogVersao As String = "Atualização 2013.238"

#End Region


    Public Overrides Function Version() As String
        Return "2013.238"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 11, 2, 10, 10, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Pessoal
        Dim sql As String
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        'Caso existe a versão, sai fora
        Dim dados As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        If dados.Rows.Count > 0 Then Exit Sub
        'Versão não existe, atualizar

        sql = "SELECT NC FROM Escola GROUP BY NC"
        dados = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        If dados.Rows.Count > 0 Then
            ' Only the first returned row is checked, and without ORDER BY that row is not fixed
            ' when several NC values exist. Try is given "0" as its fallback argument.
            If dados.Rows(0).Try(Of String)("NC", "0") = "600063500" Then
                Return
            End If
        End If

        ' A result of 0 is treated as not found, so the update is skipped.
        Dim PkPercentagem As Integer = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(14, "ASSISTÊNCIA A FILHOS DEFICIENTES")
        If PkPercentagem <> 0 Then DALPESSOAL.ActualizacoesFuncoes.UpdateTipoPercentagemParentalidade(4, PkPercentagem, _LogVersao)

    End Sub


End Class
End Namespace
