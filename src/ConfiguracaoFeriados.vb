Namespace LorroTix
''' <summary>
''' Unversioned helper run from Ident_2016012: creates D_FeriadosAnoLetivo, the holidays of a school
''' year. Nothing in the tree lists its columns: they are the year, and the date and description
''' of Pessoal's TabFeriados.
''' </summary>
Friend Class ConfiguracaoFeriados
    Inherits IdentHelper

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()
        Dim colunas As New Dictionary(Of String, BDs.DataType)
        colunas("AnoLetivo") = BDs.DataType.INT
        colunas("DataFeriado") = BDs.DataType.DATETIME
        colunas("Descricao") = BDs.DataType.VARCHAR_255
        CriaTabela(TORMERIO.Tables.FeriadosAnoLetivo, colunas, "")
    End Sub
End Class
End Namespace
