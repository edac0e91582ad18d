' Schema update with version string 2026.005 that sets the Editora and Autores columns of
' ME_ManualEscolar to sizes 250 and 1000 through MudaColunaTipoDados_NVARCHAR. Bd aims it at
' DeGlobal, and Run hands off to the base class's MotherRun.
Namespace LorroTix
Friend Class Ident_2026005
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.DeGlobal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 04, 02, 11, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.005"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run holds no logic of its own; the column changes sit in ChildRun, which overrides the
        ' base class hook.
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Aumentar limites de colunas Editora e Autores
        MudaColunaTipoDados_NVARCHAR("ME_ManualEscolar", "Editora", 250)
        MudaColunaTipoDados_NVARCHAR("ME_ManualEscolar", "Autores", 1000)
    End Sub
End Class
End Namespace
