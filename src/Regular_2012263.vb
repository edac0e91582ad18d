' Adds two INT columns to P_SumariosActividadesNaoLectivas through the inherited CriaCampo helper,
' and Run hands the school key to the inherited MotherRun.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012263
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 28, 11, 40, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaCampo("FK_ProfessorActividadeNaoLectiva_New", "P_SumariosActividadesNaoLectivas", BDs.DataType.INT, Nothing)
        ' Unlike the column above, which passes Nothing, this call passes the Integer 2 as its
        ' fourth argument, where other updates pass a string such as "0".
        CriaCampo("AplicacaoOrigem", "P_SumariosActividadesNaoLectivas", BDs.DataType.INT, 2)

    End Sub


    Public Overrides Function Version() As String
        Return "2012.263"
    End Function

End Class
End Namespace
