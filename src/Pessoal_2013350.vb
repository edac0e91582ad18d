' Creates the PessoalAvaliacaoDesempenho table through the shared CriaTabela helper, gated by the
' Versao lookup so it only runs while this version is unrecorded. The column map is built first
' and passed whole, with the primary key name given separately.
Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013350
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.350"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=6, day:=5, hour:=9, minute:=0, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.350"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        ' A recorded version means the table step is skipped entirely.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        'Create new table PessoalAvaliacaoDesempenho
        Dim campos As New Dictionary(Of String, String)

        ' Keys are column names and values are their SQL type text. Every column here is nullable,
        ' so an evaluation row can be stored with any of these fields empty.
        campos("FK_Pessoal") = "INT NULL"
        campos("AnoLetivo") = "INT NULL"
        campos("DataAvaliacao") = "DATETIME NULL"
        campos("CodAvaliacao") = "VARCHAR(50) NULL"
        campos("AulasObservadas") = "BIT NULL"

        ' PK_PessoalAvalDesempenho is passed apart from campos, which is why it is not listed
        ' among the columns above.
        PessoalHelper.CriaTabela("PessoalAvaliacaoDesempenho", campos, "PK_PessoalAvalDesempenho")

    End Sub

End Class
End Namespace
