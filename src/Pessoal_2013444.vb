' Raises pay to a new minimum wage value in two places. The first is active staff whose
' RemuneracaoTransitoria is positive but below the new value; the second is Escaloes rows whose
' Vencimento equals the old value exactly. ChildRun skips the work when Versao already holds this
' Version and otherwise calls UpdateSalarioMinimo once. For each target, the affected rows are
' read and written as one D_LOG entry before they are updated, so the log keeps the values from
' before the change.
Imports i9.Services
Imports i9.Services.UpdateDB
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013444
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.444"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 2, 6, 20, 35, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.444"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim strSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim result = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, strSql, InovarMais.Core.SQL.Parameter(Of String)("Version", Version))
        If result.Rows.Count > 0 Then Exit Sub

        ' 920.0 is matched exactly against Escaloes. 934.99 is both the threshold for staff pay
        ' and the value written.
        UpdateSalarioMinimo(920.0, 934.99, _LogVersao)
    End Sub

    ''' <summary>
    ''' UtilizadorLOG is stored as both CreatedBy and ModifiedBy of each log row; here it receives
    ''' _LogVersao.
    ''' </summary>
    Private Sub UpdateSalarioMinimo(ByVal ValorAntigo As Double, ByVal ValorNovo As Double, ByVal UtilizadorLOG As String)
        Dim Sql As String
        Dim Dt As DataTable
        Dim Registos As String
        Dim Pessoal As Integer
        Dim ValorRemuneracao As Double

        'ATUALIZAR TODOS OS FUNCIONARIOS QUE ESTEJAM ABAIXO DO SALARIO MINIMO

        'FAZER LOG
        Sql = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0) "
        ' Replace turns a comma decimal separator from the current culture into a period so the
        ' literal reads as a number in SQL, e.g. "934,99" becomes "934.99". An active row at 925.5
        ' is selected; rows at 0 or at exactly 934.99 are not.
        Dt = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
        Registos = ""
        For Each Dr As DataRow In Dt.Rows
            Pessoal = InovarMais.Core.Extensions.Data.DataRows.Try(Dr, "PK_Pessoal", 0)
            ValorRemuneracao = InovarMais.Core.Extensions.Data.DataRows.Try(Of Double)(Dr, "RemuneracaoTransitoria", 0)
            ' Appends one piece such as "PK:12, Remun:925.5;" per row. The log insert below runs
            ' only when at least one row was found.
            Registos = Registos + "PK:" & Pessoal & ", Remun:" & ValorRemuneracao & ";"
        Next
        If Trim(Registos) <> "" Then
            'GRAVA LOG
            Sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            Sql = Sql & "VALUES (2026, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " PESSOAL', '" & Registos & "', NULL, GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
        End If

        ' This must run after the SELECT above. Once raised, rows equal 934.99 and no longer match
        ' the filter, so logging afterwards would record nothing.
        Sql = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(ValorNovo, ",", ".") & " WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0)"
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)

        'ATUALIZAR OS ESCALOES

        'FAZER LOG
        Registos = ""
        ' Registos was cleared just above so staff entries don't repeat in this log, and the
        ' Pessoal variable now holds PK_Escaloes. Only an exact match on the old value counts, so
        ' a scale at 925 stays unchanged.
        Sql = "SELECT PK_Escaloes, Vencimento FROM Escaloes WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        Dt = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
        For Each Dr As DataRow In Dt.Rows
            Pessoal = InovarMais.Core.Extensions.Data.DataRows.Try(Dr, "PK_Escaloes", 0)
            ValorRemuneracao = InovarMais.Core.Extensions.Data.DataRows.Try(Of Double)(Dr, "Vencimento", 0)
            Registos = Registos + "PK:" & Pessoal & ", Remun:" & ValorRemuneracao & ";"
        Next
        If Trim(Registos) <> "" Then
            'GRAVA LOG
            Sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            Sql = Sql & "VALUES (2026, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " ESCALOES', '" & Registos & "', NULL, GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
        End If
        ' Runs after the log for the same reason as the staff update: changed rows no longer equal
        ' ValorAntigo.
        Sql = "UPDATE Escaloes SET Vencimento = " & Replace(ValorNovo, ",", ".") & " WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)


    End Sub

End Class
End Namespace
