Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2018011
    Inherits IdentHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Every call returns BdItem.Ident, so this update is always applied to that database item.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Fixed, not the current time, so every call returns the same value.
            Return New Date(2018, 10, 17, 12, 00, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        ' Same digits as the class name, with a dot after the first four.
        Return "2018.011"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Forwards the key unchanged to the inherited MotherRun and adds no work of its own.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Both BIT flags go on the same table. This step sets no value for rows that already
        ' exist.
        CriaCampo("FaturacaoDisponivelConsulta", "U_RelacaoUtilizadorExternoAluno", BDs.DataType.BIT)
        CriaCampo("FaturacaoDisponivelApp", "U_RelacaoUtilizadorExternoAluno", BDs.DataType.BIT)
    End Sub

End Class
End Namespace
