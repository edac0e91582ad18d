' Marks an extra payroll month in VencimentosAnoMesActivo for the escola database, guarded by the
' Versao check so it applies once. The two UPDATE statements touch different Mes values, so their
' order does not change which rows each one alters.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Friend Class Pessoal_2013425
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.425"

    Public ReadOnly Property Bd As InovarMais.Core.[Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 16, 17, 10, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.425"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText As String
        sqlText = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q([Shared].BdItem.escola, sqlText, SQL.Parameter(Of String)("Version", Version))
        If dt.Rows.Count > 0 Then Exit Sub

        ' Sets MesAdicional on Mes 312 rows of that year; rows where it is already non-zero are
        ' untouched.
        sqlText = "UPDATE VencimentosAnoMesActivo SET MesAdicional = 1 where AnoCivil = 2025 AND Mes = 312 AND MesAdicional = 0 "
        SQL.X(BdItem.Escola, sqlText, SQL.EmptyParam)

        ' Negating AnoCivil turns the year into its negative for matching Mes 2312 rows, which
        ' moves them out of any filter on the real year. A second run finds AnoCivil no longer
        ' equal to the year and changes nothing.
        sqlText = "UPDATE VencimentosAnoMesActivo SET AnoCivil = -1 * AnoCivil where AnoCivil = 2025 AND Mes = 2312 AND MesAdicional <> 0 "
        SQL.X(BdItem.Escola, sqlText, SQL.EmptyParam)

    End Sub
End Class
End Namespace
