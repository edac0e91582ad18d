' Removes the c_disciplinaenes entries coded 'N307' with FK_TipoDisciplina 4, together with the
' exam links that point at them.
Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012397
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.397"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 6, 28, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The links go first. They reference PK_DisciplinaEnes through FK_DisciplinaENES, and this
        ' join can only find them while the parent row still exists.
        SQL.X(BdItem.Regular, "delete M_LigacaoExameDisciplinaENES from M_LigacaoExameDisciplinaENES join c_disciplinaenes on FK_DisciplinaENES = PK_DisciplinaEnes where codigo = 'N307' and FK_TipoDisciplina = 4", SQL.EmptyParam)
        ' This uses the same filter as the join above, so only the rows whose links were just
        ' removed are deleted.
        SQL.X(BdItem.Regular, "delete from c_disciplinaenes where codigo = 'N307' and FK_TipoDisciplina = 4", SQL.EmptyParam)
    End Sub

End Class
End Namespace
