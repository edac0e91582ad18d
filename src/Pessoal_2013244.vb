' Version "2013.244" update for the Pessoal database, run only when the Versao table has no row
' for it. ChildRun first looks up three absence types by code and description (6, 7 and 68) and
' sets the parentality percentage type of each one found to 1, tagged with _LogVersao. It then
' extends PessoalReactFSE03, created by the 2013.241 update, with further columns through
' CriaCampo.
Namespace LorroTix
Friend Class Pessoal_2013244
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Upd Methods"

    Private _LogVersao As String = "Atualização 2013.244"

#End Region


    Public Overrides Function Version() As String
        Return "2013.244"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 11, 25, 9, 5, 0)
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

        'Função Assistência Familiar < 12 Anos 
        Dim PkPercentagem As Integer = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(6, "ASSISTÊNCIA FAMILIAR < 12 ANOS ")
        If PkPercentagem = 0 Then PkPercentagem = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(6, "ASSISTÊNCIA FAMILIAR < 12 ANOS")
        If PkPercentagem <> 0 Then DALPESSOAL.ActualizacoesFuncoes.UpdateTipoPercentagemParentalidade(1, PkPercentagem, _LogVersao)

        'Função Assistência Familiar > 12 Anos 
        PkPercentagem = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(7, "ASSISTÊNCIA FAMILIAR > 12 ANOS ")
        If PkPercentagem = 0 Then PkPercentagem = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(7, "ASSISTÊNCIA FAMILIAR > 12 ANOS")
        If PkPercentagem <> 0 Then DALPESSOAL.ActualizacoesFuncoes.UpdateTipoPercentagemParentalidade(1, PkPercentagem, _LogVersao)

        'Função Assistência Familiares
        PkPercentagem = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(68, "ASSISTÊNCIA FAMILIARES ")
        If PkPercentagem = 0 Then PkPercentagem = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(68, "ASSISTÊNCIA FAMILIARES")
        If PkPercentagem <> 0 Then DALPESSOAL.ActualizacoesFuncoes.UpdateTipoPercentagemParentalidade(1, PkPercentagem, _LogVersao)

        ' Text columns get "''" as the fourth argument, while numeric and BIT columns get "0".
        CriaCampo("PDocente", "PessoalReactFSE03", "BIT NULL", "0")
        CriaCampo("PCC", "PessoalReactFSE03", "VARCHAR(50) NULL", "''")
        CriaCampo("PNISS", "PessoalReactFSE03", "VARCHAR(50) NULL", "''")
        CriaCampo("IndiceVencimento", "PessoalReactFSE03", "INT NULL", "0")
        CriaCampo("ValorReceberVencimento", "PessoalReactFSE03", "FLOAT NULL", "0")

        CriaCampo("ContaContabGeral", "PessoalReactFSE03", "VARCHAR(255) NULL", "''")
        CriaCampo("NumLancContabGeral", "PessoalReactFSE03", "INT NULL", "0")
        CriaCampo("NDocComprovDespesa", "PessoalReactFSE03", "INT NULL", "0")
        ' DATETIME columns are added with only three arguments, without the default value passed
        ' for the other columns.
        CriaCampo("DataDocComprovDespesa", "PessoalReactFSE03", "DATETIME NULL")
        CriaCampo("TipoDocDespesa", "PessoalReactFSE03", "VARCHAR(100) NULL", "''")
        CriaCampo("NDocComprovPagamento", "PessoalReactFSE03", "INT NULL", "0")
        CriaCampo("DataComprovPagamento", "PessoalReactFSE03", "DATETIME NULL")
        CriaCampo("TipoDocPagamento", "PessoalReactFSE03", "VARCHAR(150) NULL", "''")
    End Sub

End Class
End Namespace
