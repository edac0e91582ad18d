' Adds a BIT column, PermitirRealizacaoSumarioPontualidadeForaDoAlcance, to
' C_ConfiguracaoSumarioTurma. It passes 1 as the fourth CriaCampo argument where the other column
' additions in these steps pass Nothing, and no rows are updated afterwards.
Namespace LorroTix
Class Regular_2012141
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("PermitirRealizacaoSumarioPontualidadeForaDoAlcance", "C_ConfiguracaoSumarioTurma", BDs.DataType.BIT, 1)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.141"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD_Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 1, 23, 18, 2, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
