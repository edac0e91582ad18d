' Update step 2012.168 for the Inovar database. Its only schema work is the CriaCampo call below,
' and Run hands the school key straight to the inherited MotherRun.
Imports Inovarmais.Core.SQL
Imports Inovarmais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012168
    Inherits RegularHelper

    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds BIT column Activa to D_TabelaAvaliacaoAlineas with 1 as the last argument, where
        ' Regular_2012176 passes Nothing.
        Me.CriaCampo("Activa", "D_TabelaAvaliacaoAlineas", BDs.DataType.BIT, 1)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.168"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return #7/4/2014 12:39 PM#
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
