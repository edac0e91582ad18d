' Adds the INT column CorrespondeciaOficial to D_ActividadesNaoLectivas through the inherited
' CriaCampo. The call passes Nothing as its fourth argument and has no existence check around it.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012271
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 1, 27, 17, 24, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The column is spelled CorrespondeciaOficial, and any query reading it must use that
        ' exact spelling.
        CriaCampo("CorrespondeciaOficial", "D_ActividadesNaoLectivas", BDs.DataType.INT, Nothing)

    End Sub


    Public Overrides Function Version() As String
        Return "2012.271"
    End Function

End Class
End Namespace
