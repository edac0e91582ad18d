' GEST update 2025.006 makes sure the nationality table holds a row with sigla 'KOS'. It reads
' first with SQL.Q and writes with SQL.X only when the read comes back empty.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Misi_2025006
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.006"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 3, 31, 10, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim dt As DataTable = SQL.Q(BdItem.GEST, "select * from Nacionalidade_MISI where Sigla = 'KOS'", SQL.EmptyParam)
        ' The row-count check keeps a rerun from adding a second 'KOS' row; the lookup matches on
        ' sigla alone, so an existing row with any nationality name still counts.
        If dt.Rows.Count = 0 Then
            SQL.X(BdItem.GEST, "insert into nacionalidade_misi (sigla, nacionalidade) values ('KOS', 'Kosovo')", SQL.EmptyParam)
        End If
    End Sub


End Class
End Namespace
