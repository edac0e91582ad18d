' Makes a single CriaCampo call with Fk_Aluno, F_Fornecedor and the INT data type. Run passes
' through the inherited MotherRun, like the sibling steps.
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2018012
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 11, 05, 12, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.012"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The column type comes from BDs.DataType rather than from a raw SQL type string.
        CriaCampo("Fk_Aluno", "F_Fornecedor", BDs.DataType.INT)
    End Sub

End Class
End Namespace
