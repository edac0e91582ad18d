Namespace LorroTix
Friend Class Pessoal_2013124
    Inherits PessoalHelper
    Implements IUpdateBD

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
            Return New Date(2018, 3, 28, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        If dt.Rows.Count > 0 Then
            Return
        End If

        CriaCampo("DescricaoExtra", "EstadosCivis", "VARCHAR(100) NULL", "''")
        ' This call runs after the column is added. The existing record and the new one share the
        ' description and differ only in the extra text passed.
        DALPESSOAL.ActualizacoesFuncoes.UpdateDescricaoExtraEstadoCivil(5, "União de Facto", "IRS conjunto")
        DALPESSOAL.ActualizacoesFuncoes.CriaNovoEstadoCivil("União de Facto", "IRS separado")

        ' Column names map to nullable SQL types, and PK_LogIdentificacao is passed separately as
        ' the key column.
        Dim params As New Dictionary(Of String, String)

        'D_LogIdentificacao
        params.Clear()
        params("FK_Pessoal") = "INT NULL"
        params("TipoRegisto") = "VARCHAR(100) NULL"
        params("SituacaoAnterior") = "VARCHAR(250) NULL"
        params("SituacaoAtual") = "VARCHAR(250) NULL"

        CriaTabela("D_LogIdentificacao", params, "PK_LogIdentificacao")

    End Sub

    Overrides Function Version() As String
        Return "2013.124"
    End Function
#End Region

End Class
End Namespace
