' Rebuilds one placeholder parish row per four-character code prefix in freguesias_misi on the Hub
' database. Run passes control to the inherited MotherRun, and ChildRun holds the data change. It
' first removes earlier placeholders, then reads the distinct prefixes and inserts one placeholder
' for each prefix.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
    Friend Class Misi_2020004
        Inherits MisiHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.004"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 7, 29, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Deleting first means a repeat run leaves one placeholder per prefix instead of
            ' piling up duplicates.
            SQL.X(BdItem.Hub, "delete from freguesias_misi where freguesia = '<Por preencher>'", SQL.EmptyParam)
            Dim dt As DataTable = SQL.Q(BdItem.Hub, "select distinct SUBSTRING(CodFreg, 1, 4) from Freguesias_misi", SQL.EmptyParam)
            For Each row As DataRow In dt.Rows
                ' For example, the prefix '1106' becomes the code '110600'.
                Dim codigo As String = CStr(row(0)) & "00"
                SQL.X(BdItem.Hub, "insert into freguesias_misi (codfreg, freguesia, freguesiaascii, observacoes) values ('" & codigo & "', '<Por preencher>', '<Por preencher>', 'para quem não escolheu')", SQL.EmptyParam)
            Next
        End Sub
    End Class
End Namespace
