' Update step 2012.176 for the Inovar database whose only change is one new column; Run delegates
' to MotherRun.
Imports Inovarmais.Core.SQL
Imports Inovarmais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012176
    Inherits RegularHelper

    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds INT column FK_Sala to B_BlocosTempos, passing Nothing as the last argument where
        ' Regular_2012168 passed 1.
        Me.CriaCampo("FK_Sala", "B_BlocosTempos", BDs.DataType.INT, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.176"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return #8/4/2014 1:00 PM#
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
