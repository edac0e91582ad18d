Namespace LorroTix
''' <summary>
''' Unversioned helper run from Ident_2016012: creates U_Parentesco (PK_Parentesco, Descricao), the
''' table that 2016.015 and 2017.019 then fill.
''' </summary>
Friend Class Parentescos
    Inherits IdentHelper

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()
        CriaTabela(TORMERIO.Tables.Parentesco, New Dictionary(Of String, BDs.DataType) From {{"Descricao", BDs.DataType.VARCHAR_255}}, "")
    End Sub
End Class
End Namespace
