' Adds one placeholder parish row for each distinct four-character code prefix already in
' Freguesias_misi, as a versioned update for the Inovar database. Run passes the school key to the
' inherited MotherRun, and ChildRun does the work.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2020003
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.003"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2020, 7, 28, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim dados As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Inovar, "select distinct SUBSTRING(CodFreg, 1, 4) from Freguesias_misi", SQL.EmptyParam)
        For Each linha As DataRow In dados.Rows
            ' "00" is appended to the prefix, so a stored code "110512" gives prefix "1105" and
            ' inserts "110500". An empty table inserts nothing, and a null prefix would make CStr
            ' throw.
            Dim lastCod As String = CStr(linha.Item(0)) & "00"
            SQL.X(InovarMais.Core.Shared.BdItem.Inovar, "insert into freguesias_misi (codfreg, freguesia, freguesiaascii, observacoes) values ('" & lastCod & "', '<Por preencher>', '<Por preencher>', 'para quem não escolheu')", SQL.EmptyParam)
        Next
    End Sub
End Class
End Namespace
