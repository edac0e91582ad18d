' Adds a VARCHAR(500) NULL column, ObservacoesGeraisVencimento, to VencimentosAnoMesActivo in the
' Pessoal database to hold general notes on the salary slip. ChildRun returns early when Versao
' already has a row for this version.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013168 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.168"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 10, 14, 10, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.168"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        ' Stops here when this version is already recorded, so the column call is not repeated.
        If ds.Rows.Count > 0 Then Return

        ' Observações gerais no recibo de vencimento com caracteriores orginal escritos 
        Me.CriaCampo("ObservacoesGeraisVencimento", "VencimentosAnoMesActivo", "VARCHAR(500) NULL", "''")

    End Sub

End Class
End Namespace
