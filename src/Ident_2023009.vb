Imports InovarMais.Core.Shared

Namespace LorroTix
Class Ident_2023009
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Stamped one hour after 2023.008's CreatedOn, keeping the same-day scripts in
            ' increasing time order.
            Return New Date(2023, 8, 31, 9, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.009"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Forwards to the inherited MotherRun like the other scripts.
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is not used here; the same CartaoAlunoCor column is requested for I_IdentAluno
    ''' whatever school key is passed.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The type is given as the literal "VARCHAR(50)", the same string used by 2023.007 for
        ' this column.
        Me.CriaCampo("CartaoAlunoCor", "I_IdentAluno", "VARCHAR(50)", Nothing)
    End Sub
End Class
End Namespace
