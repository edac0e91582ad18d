' Raises the INDICE of active, non-deleted, non-teaching staff to the IndiceNovo recorded in their
' career progression, and logs each change. ChildRun skips the work when Versao already lists
' Version(), and also when today is past a fixed cutoff. It targets each person with a non-deleted
' PessoalProgressaoCarreira row whose IndiceNovo is greater than INDICE. For each one it writes a
' D_LogIdentificacao row with the old and new values, then updates Pessoal.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013172 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.172"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 11, 22, 10, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.172"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        If ds.Rows.Count > 0 Then Return

        ' Compares dates only, so the step still runs on the cutoff day itself and is skipped from
        ' the next day on.
        If Date.Now.Date > New Date(2019, 12, 31).Date Then Return

        ' Nova tentativa para limpar a bd 
        sql = "SELECT Pessoal.PK_Pessoal, PessoalProgressaoCarreira.IndiceNovo, Pessoal.INDICE "
        sql &= "FROM PessoalProgressaoCarreira INNER JOIN "
        ' Putting IndiceNovo > INDICE in the join keeps only raises, so equal or lower values are
        ' never applied. A person with several qualifying progression rows appears once for each
        ' such row.
        sql &= "Pessoal ON PessoalProgressaoCarreira.FK_Pessoal = Pessoal.PK_Pessoal AND PessoalProgressaoCarreira.IndiceNovo > Pessoal.INDICE "
        sql &= "WHERE (PessoalProgressaoCarreira.DeletedOn IS NULL) AND (Pessoal.DOCENTE = 'N') AND (Pessoal.Activo <> 0) AND (Pessoal.Deleted = 0) "

        ds = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        For Each row As DataRow In ds.Rows
            sql = "INSERT INTO D_LogIdentificacao (FK_Pessoal, TipoRegisto, SituacaoAnterior, SituacaoAtual, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' The log is written before the update so SituacaoAnterior keeps the old INDICE. With
            ' INDICE 100 and IndiceNovo 120, the row records 100 as the old value and 120 as the
            ' new one.
            sql &= "VALUES (" & row.Try("PK_Pessoal", 0) & ", 'INDICE', " & row.Try("INDICE", 0) & ", " & row.Try("IndiceNovo", 0) & ", GETDATE(), '" & Me._LogVersao & "', GETDATE(), '" & Me._LogVersao & "')"
            Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

            sql = "UPDATE Pessoal SET INDICE = " & row.Try("IndiceNovo", 0) & " WHERE (PK_Pessoal = " & row.Try("PK_Pessoal", 0) & ")"
            Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])
        Next

    End Sub



End Class
End Namespace
