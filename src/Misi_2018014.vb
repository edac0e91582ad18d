' Repairs parish names in the MISI database with one SQL update that turns each '?' into '-'.
Namespace LorroTix
Class Misi_2018014
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2018.014"
    End Function
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 10, 31, 17, 17, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Only rows whose Freguesia contains '?' are selected, so a '?' present only in
        ' FreguesiaAscii stays unchanged; in the selected rows both columns are replaced. In LIKE,
        ' '?' is a literal character, and replaced rows no longer match, so a rerun changes
        ' nothing.
        Dim UpdateFreguesia = "UPDATE " & DALMISI.Tables.Freguesias_Misi & " SET " & DALMISI.Freguesias_Misi.Columns.Freguesia & " = REPLACE(" & DALMISI.Freguesias_Misi.Columns.Freguesia & ", '?', '-'), " & DALMISI.Freguesias_Misi.Columns.FreguesiaAscii & " = REPLACE(" & DALMISI.Freguesias_Misi.Columns.FreguesiaAscii & ", '?', '-') WHERE " & DALMISI.Freguesias_Misi.Columns.Freguesia & " LIKE '%?%';"
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.MISI, UpdateFreguesia, InovarMais.Core.SQL.EmptyParam)

    End Sub

End Class
End Namespace
