' Changes ME_ManualEscolar.Titulo to NVARCHAR of length 250 through the base helper
' MudaColunaTipoDados_NVARCHAR.
Namespace LorroTix
Friend Class Ident_2025028
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 12, 10, 15, 37, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.028"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' No connection is opened here: the base helper receives the table, the column and the
        ' length, and pkEscola is not used.
        MudaColunaTipoDados_NVARCHAR("ME_ManualEscolar", "Titulo", 250)
    End Sub

End Class
End Namespace
