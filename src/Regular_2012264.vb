' Creates a nonclustered index on P_ProfessorPresenteSumario over FK_ProfessorSumario and
' FK_Professor by sending raw DDL to the Colegio database through SQL.X.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012264
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 11, 2, 12, 40, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The statement has no IF NOT EXISTS guard, so it succeeds only while no index of this
        ' name exists on the table. SQL.EmptyParam supplies no parameters.
        SQL.X(BdItem.Colegio, "CREATE NONCLUSTERED INDEX [idx_FK_ProfessorSumario] ON [dbo].[P_ProfessorPresenteSumario] ([FK_ProfessorSumario],[FK_Professor])", SQL.EmptyParam)
    End Sub


    Public Overrides Function Version() As String
        Return "2012.264"
    End Function

End Class
End Namespace
