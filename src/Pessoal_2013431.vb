' Applies a further Pessoal data update, guarded by a Versao row matching its own version string.
' After the guard, CheckSS always runs and sets an entity social-security rate on matching salary
' records. Then, unless the first Escola NC equals one fixed value, each career-progression row
' flagged active for salary and joined to a Pessoal row is switched off and stamped with
' _LogVersao.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013431
    Inherits PessoalHelper
    Implements IUpdateBD
    ''' <summary>
    ''' Written to ModifiedBy on every row this update changes.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.431"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 1, 6, 16, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.431"
    End Function


#Region "1 - Common Run Method"
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
#End Region

    ''' <summary>
    ''' CheckSS comes before the NC check, so it still applies to the school that exits early.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Verificar se já está feito...
        Dim SQL = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim DataT = Q([Shared].BdItem.Pessoal, SQL, Parameter("Version", Me.Version))
        ' Any Versao row for this version means the update is already recorded, so nothing below
        ' runs.
        If DataT.Rows.Count() > 0 Then Exit Sub

        CheckSS()

        SQL = "SELECT NC FROM Escola GROUP BY NC"
        DataT = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, EmptyParam)

        If DataT.Rows.Count() > 0 Then
            ' Only the first NC row is compared, and this school skips the progression reset
            ' below.
            If DataRows.Try(DataT.Rows.Item(0), "NC", "0") = "600063500" Then
                'Já está ok.
                Exit Sub
            End If
        End If

        'Desativar as progressões ativas para vencimentos.
        SQL = "SELECT " & DALPESSOAL.PessoalProgressaoCarreira.Pk_PessoalProgressaoCarreiraColumn.QualifiedName & " "
        ' Table and column names come from DALPESSOAL; the inner join limits results to
        ' progressions whose Fk_Pessoal matches a Pessoal row.
        SQL &= "FROM " & DALPESSOAL.Tables.PessoalProgressaoCarreira & " INNER JOIN "
        SQL &= DALPESSOAL.Tables.Pessoal & " ON " & DALPESSOAL.PessoalProgressaoCarreira.Fk_PessoalColumn.QualifiedName & " = " & DALPESSOAL.Pessoal.Pk_PessoalColumn.QualifiedName & " "
        SQL &= "WHERE (" & DALPESSOAL.PessoalProgressaoCarreira.AtivoParaVencimentoColumn.QualifiedName & " <> 0)"
        DataT = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, EmptyParam)
        For Each RowD As DataRow In DataT.Rows
            SQL = "UPDATE " & DALPESSOAL.Tables.PessoalProgressaoCarreira & " SET " & DALPESSOAL.PessoalProgressaoCarreira.Columns.AtivoParaVencimento & " = 0, ModifiedON = GETDATE(), ModifiedBy = @UtilizadorLOG WHERE (" & DALPESSOAL.PessoalProgressaoCarreira.Columns.Pk_PessoalProgressaoCarreira & " = @PkPessoalProgressaoCarreira) "
            ' The result column is read by its unqualified name, and each row is updated on its
            ' own, with ModifiedON taken from the server clock.
            X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, Parameter("UtilizadorLOG", _LogVersao), Parameter("PkPessoalProgressaoCarreira", DataRows.Try(RowD, "Pk_PessoalProgressaoCarreira", 0)))
        Next


    End Sub

    ''' <summary>
    ''' Selects salary records in the listed Ano and Mes codes that have at least one nonzero
    ''' social-security discount line but still have TaxaEntidadeSS at 0. DISTINCT collapses the
    ''' repeats the join produces when a record has several such lines.
    ''' </summary>
    Private Sub CheckSS()

        Dim SQL As String = ""
        SQL = "SELECT DISTINCT Vencimentos.PK_Vencimento "
        SQL &= "FROM Vencimentos INNER JOIN "
        SQL &= "VencimentosDescontosSegSocial ON Vencimentos.PK_Vencimento = VencimentosDescontosSegSocial.FK_Vencimento "
        SQL &= "WHERE (Vencimentos.Ano = 2025) AND (Vencimentos.Mes IN (212, 312, 412, 512)) AND (VencimentosDescontosSegSocial.ValorDesconto <> 0) AND (Vencimentos.TaxaEntidadeSS = 0)"
        Dim DataT = Q([Shared].BdItem.Pessoal, SQL, EmptyParam)
        'Agora fazer para todos os meses
        For Each Row As DataRow In DataT.Rows
            ' The query excluded records already holding a nonzero rate, so reruns change only
            ' records still at 0; the rate itself is fixed in the statement.
            SQL = "UPDATE Vencimentos SET TaxaEntidadeSS = 23.75, ModifiedBY = @UtilizadorLOG WHERE (PK_Vencimento = @PkVencimento)"
            X([Shared].BdItem.Pessoal, SQL, Parameter("UtilizadorLOG", _LogVersao), Parameter("PkVencimento", DataRows.Try(Row, "PK_Vencimento", 0)))
        Next

    End Sub
End Class
End Namespace
