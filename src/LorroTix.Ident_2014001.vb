Namespace LorroTix

Friend Class Ident_2014001
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub New()

    End Sub

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.CP
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' This is the latest of the CreatedOn values here, matching Version 2014.001 coming
            ' after 2013.017.
            Return New Date(2014, 1, 20, 15, 9, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Unlike the IBAN columns, these are created with Nothing as the default argument instead
        ' of "''".
        CriaCampo("EntidadeEmpregadoraPai", "I_IdentAluno", BDs.DataType.VARCHAR_255, Nothing)
        ' Same table, type and default argument as the line above; only the last word of the
        ' column name differs.
        CriaCampo("EntidadeEmpregadoraMae", "I_IdentAluno", BDs.DataType.VARCHAR_255, Nothing)
    End Sub

    Public Overrides Function Version() As String
        ' The string is the number in the class name with a dot after the year, so 2014001 becomes
        ' 2014.001.
        Return "2014.001"
    End Function

End Class

End Namespace
