' Adds a VARCHAR_8000 column named Extra to M_Matricula through the inherited CriaCampo, with
' Nothing as the fourth argument. The returned value is discarded, so nothing else in the step
' depends on it, and Run forwards to MotherRun as the other steps do.
Namespace LorroTix
Class Regular_2012138
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("Extra", "M_Matricula", BDs.DataType.VARCHAR_8000, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.138"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD_Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 19, 20, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
