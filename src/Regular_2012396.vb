' Makes sure a c_disciplinaenes row with code 'N402' exists. When this run creates it, the row is
' also linked to exam code 346 in M_LigacaoExameDisciplinaENES. The same select is used before and
' after the insert to learn the generated PK_DisciplinaEnes.
Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012396
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.396"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 6, 25, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText = "select PK_DisciplinaEnes from c_disciplinaenes where codigo = 'N402'"
        Dim pk = SQL.Q(BdItem.Regular, sqlText, SQL.EmptyParam).FirstCell(0)
        ' A pk of 0 is taken to mean there is no N402 row yet. If the row already exists, both
        ' tables are left untouched.
        If pk = 0 Then
            SQL.X(BdItem.Regular, "insert into C_DisciplinaENES (codigo, fk_disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N402', 444, 0, 5)", SQL.EmptyParam)
            pk = SQL.Q(BdItem.Regular, sqlText, SQL.EmptyParam).FirstCell(0)
            ' The link is written only when the second lookup finds the new row's key, which is
            ' concatenated straight into the insert.
            If pk > 0 Then SQL.X(BdItem.Regular, "insert into M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) values (" & pk & ", 346)", SQL.EmptyParam)
        End If
    End Sub
End Class
End Namespace
