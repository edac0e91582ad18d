' Inserts three c_disciplinaenes rows that share code 'N302', fk_disciplina 16 and
' FK_TipoDisciplina 2, and differ only in FK_GrupoOpcaoDisciplinar (25, 26, 43). Nothing in
' ChildRun checks for existing rows first, so running it again would add the same three rows
' again.
Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012395
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.395"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 5, 21, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Each insert is a separate SQL.X call with SQL.EmptyParam, so the three rows are not
        ' written as one statement.
        SQL.X(BdItem.Regular, "insert into c_disciplinaenes (codigo, fk_disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N302', 16, 25, 2)", SQL.EmptyParam)
        SQL.X(BdItem.Regular, "insert into c_disciplinaenes (codigo, fk_disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N302', 16, 26, 2)", SQL.EmptyParam)
        SQL.X(BdItem.Regular, "insert into c_disciplinaenes (codigo, fk_disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N302', 16, 43, 2)", SQL.EmptyParam)
    End Sub

End Class
End Namespace
