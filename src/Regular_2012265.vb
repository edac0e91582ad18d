' Creates the M_ParametroAvaliacaoNotaIntercalar table with eight columns, typed through the
' BDs.DataType enum rather than raw SQL strings, by passing the column map to the inherited
' CriaTabela.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012265
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 11, 4, 9, 47, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)


        ' The map's values are BDs.DataType members, unlike the string-typed map in the
        ' export-table update. Indexer assignment is used instead of Add, so a repeated key would
        ' replace the earlier type rather than throw.
        Dim tableDescription As New Dictionary(Of String, BDs.DataType)
        tableDescription("FK_ParametroAvaliacao") = BDs.DataType.INT
        tableDescription("Parametro") = BDs.DataType.VARCHAR_8000
        tableDescription("FK_Matricula") = BDs.DataType.INT
        tableDescription("MomentoAvaliacao") = BDs.DataType.VARCHAR_50
        tableDescription("FK_Nota") = BDs.DataType.INT
        tableDescription("Nota") = BDs.DataType.VARCHAR_50
        tableDescription("NotaDescricao") = BDs.DataType.VARCHAR_255
        tableDescription("NotaPositiva") = BDs.DataType.BIT

        ' As in the other CriaTabela calls, the third argument is an empty string.
        CriaTabela("M_ParametroAvaliacaoNotaIntercalar", tableDescription, "")

    End Sub


    Public Overrides Function Version() As String
        Return "2012.265"
    End Function

End Class
End Namespace
