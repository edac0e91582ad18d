' Registers a new absence record, then raises each person's Pessoal.Indice to the higher index
' found on their salary records for months 1 and 2 of the year fixed in the query. Every change is
' logged in D_LOG. A single query finds the candidates, and a list of handled person keys keeps
' only the first row per person. Each accepted row leads to one UPDATE followed by one INSERT into
' the log.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.[Shared]
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013181 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.181"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 2, 18, 16, 20, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.181"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamVencimento(-3, "FALTA JUSTIFICADA", "INOVAR")

        ' The join keeps only salary rows whose index, cast to int, is above the person's current
        ' INDICE and at least 100. Ordering by month descending puts month 2 rows ahead of month
        ' 1.
        strSQL = "SELECT Vencimentos.FK_Pessoal, CAST(Vencimentos.Indice AS int) AS IndiceV, Pessoal.INDICE AS IndiceP "
        strSQL &= "FROM Vencimentos INNER JOIN "
        strSQL &= "Pessoal ON Vencimentos.FK_Pessoal = Pessoal.PK_Pessoal AND CAST(Vencimentos.Indice AS INT) > Pessoal.INDICE "
        strSQL &= "WHERE (Vencimentos.Ano = 2020) AND (Vencimentos.Mes IN (1, 2)) AND (CAST(Vencimentos.Indice AS int) >= 100) "
        strSQL &= "ORDER BY Vencimentos.Mes DESC "
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)

        ' Holds the person keys already handled, so with rows sorted by month the month 2 index
        ' wins. Example: INDICE 100, month 1 at 110 and month 2 at 120 give 120, and the month 1
        ' row is skipped.
        Dim lista As New List(Of Integer)
        For Each dr As DataRow In dt.Rows
            Dim PkP = dr.Try("FK_Pessoal", 0)
            Dim IndicePessoal = dr.Try("IndiceP", 0)
            Dim IndiceVencimento = dr.Try("IndiceV", 0)

            If lista.Contains(PkP) = True Then
                Continue For
            Else
                lista.Add(PkP)

                ' The join already requires this, so the check only repeats it before writing.
                If IndiceVencimento > IndicePessoal Then
                    strSQL = "UPDATE Pessoal Set Indice = " & IndiceVencimento & " WHERE (PK_Pessoal = " & PkP & ")"
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)

                    strSQL = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                    ' Each log row records the key, the old index and the new index, for example
                    ' "PK:42; IndiceAtual:100; IndiceVencimento:120". This update's label serves
                    ' as both log type and author.
                    strSQL &= "VALUES (2020, '" & _LogVersao & "', 'PK:" & PkP & "; IndiceAtual:" & IndicePessoal & "; IndiceVencimento:" & IndiceVencimento & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "') "
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
                End If
            End If
        Next
    End Sub

End Class
End Namespace
