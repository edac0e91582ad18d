' Sets FK_TipoAvaliacao to 5 on every C_DistribuicaoCurricular row whose FK_Ano is 69, 71 or 73,
' and stamps each of those rows as modified.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012205
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 1, 28, 17, 2, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The result of By() is concatenated between quotes into the SQL text and becomes
        ' ModifiedBy. pkEscola is ignored, so matching rows of every school change. A rerun only
        ' refreshes ModifiedOn and ModifiedBy.
        SQL.X(BdItem.Inovar, "update C_DistribuicaoCurricular set FK_TipoAvaliacao = 5, ModifiedBy = '" & By() & "', ModifiedOn = getdate() where FK_Ano in (69, 71, 73)", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.205"
    End Function
End Class
End Namespace
