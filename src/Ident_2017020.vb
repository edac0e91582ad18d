' Schema step that adds four columns to I_IdentAluno and two to D_EncarregadoEducacao through
' CriaCampo.
Namespace LorroTix
Friend Class Ident_2017020
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 01, 24, 12, 10, 00)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2017.020"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("DataNascimento_Pai", "I_IdentAluno", BDs.DataType.DATETIME, Nothing)
        CriaCampo("DataNascimento_Mae", "I_IdentAluno", BDs.DataType.DATETIME, Nothing)
        ' Here the column type is given as the SQL text VARCHAR(32) instead of a BDs.DataType
        ' member, a second form that CriaCampo accepts. The DataNascimento columns use the
        ' DATETIME member instead.
        CriaCampo("DocIdent_Pai", "I_IdentAluno", "VARCHAR(32)", Nothing)
        CriaCampo("DocIdent_Mae", "I_IdentAluno", "VARCHAR(32)", Nothing)
        ' D_EncarregadoEducacao gets the same pair of fields, without a Pai or Mae suffix.
        CriaCampo("DocIdent", "D_EncarregadoEducacao", "VARCHAR(32)", Nothing)
        CriaCampo("DataNascimento", "D_EncarregadoEducacao", BDs.DataType.DATETIME, Nothing)
    End Sub
End Class
End Namespace
