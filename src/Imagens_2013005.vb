' Database update for the Imagens store that builds a Numbers table holding every integer from 0
' to 1,000,000. Run, required by IUpdateBD, hands off to the inherited MotherRun. ChildRun does
' the work, and Version and CreatedOn label the step.
Imports InovarMais.Core

Namespace LorroTix
    Friend Class Imagens_2013005 : Inherits ImagensHelper : Implements IUpdateBD

#Region "Interface"

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Imagens
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2013, 10, 31, 19, 3, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

#End Region

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Leaves early when a Numbers table already exists, so a repeat run inserts nothing
            ' and never collides with the primary key on Number.
            If VerificaExisteTabela("Numbers", "") Then Exit Sub

            ' Any exception from the script is caught and discarded, so ChildRun returns normally
            ' whether or not the table was built.
            Try
                ' Each CTE cross-joins the one before it, squaring the row count: E00 has 2 rows,
                ' E02 has 4, E04 16, E08 256, E16 65,536 and E32 about 4.3 billion. ROW_NUMBER
                ' numbers those rows from 1, the filter keeps 1 to 1,000,000, and the extra 0 row
                ' makes 1,000,001 rows. The semicolon before WITH ends the CREATE TABLE statement,
                ' as a CTE requires.
                SQL.X_NoTrans(InovarMais.Core.Shared.BdItem.Imagens, "CREATE TABLE dbo.Numbers (Number INT PRIMARY KEY); " & _
                                                                     ";WITH E00(N) AS (SELECT 1 UNION ALL SELECT 1), " & _
                                                                     "E02(N) AS (SELECT 1 FROM E00 a, E00 b), " & _
                                                                     "E04(N) AS (SELECT 1 FROM E02 a, E02 b), " & _
                                                                     "E08(N) AS (SELECT 1 FROM E04 a, E04 b), " & _
                                                                     "E16(N) AS (SELECT 1 FROM E08 a, E08 b), " & _
                                                                     "E32(N) AS (SELECT 1 FROM E16 a, E16 b), " & _
                                                                     "cteTally(N) AS (SELECT ROW_NUMBER() OVER (ORDER BY N) FROM E32) " & _
                                                                     "INSERT INTO Numbers SELECT 0 AS Number " & _
                                                                     "UNION ALL " & _
                                                                     "SELECT CAST(N AS INT) Number FROM cteTally WHERE N <= 1000000;", 120, New List(Of System.Data.SqlClient.SqlParameter)())
            Catch
            End Try
        End Sub


        Public Overrides Function Version() As String
            Return "2013.005"
        End Function

    End Class
End Namespace
