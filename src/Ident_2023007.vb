' Adds a CartaoAlunoCor column to I_IdentAluno in the own database through the inherited
' CriaCampo, with no default value. Run passes control to the inherited MotherRun.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Ident_2023007
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 7, 19, 17, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.007"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The type is given as a literal SQL string rather than as a BDs.DataType member.
        Me.CriaCampo("CartaoAlunoCor", "I_IdentAluno", "VARCHAR(50)", Nothing)
    End Sub
End Class
End Namespace
