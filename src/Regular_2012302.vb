' Adds an integer FK_MotivoJustificacaoFalta column, with 0 as the last argument, to four
' absence-related tables named by the Tables constants, calling the inherited CriaCampo once per
' table.
Imports LorroTix.DALENSINOBASICO

Namespace LorroTix
Class Regular_2012302
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 29, 14, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.302"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' One column name is shared by all four calls, so changing it here changes it on every
        ' table.
        Dim field As String = "FK_MotivoJustificacaoFalta"

        Me.CriaCampo(field, Tables.MatriculaFaltum, BDs.DataType.INT, 0)
        Me.CriaCampo(field, Tables.MatriculaFaltasApagada, BDs.DataType.INT, 0)
        Me.CriaCampo(field, Tables.SumarioFaltaApoioIndividual, BDs.DataType.INT, 0)
        Me.CriaCampo(field, Tables.SumariosActividadesNaoLectivasFalta, BDs.DataType.INT, 0)
    End Sub

End Class
End Namespace
