' Adds a CodigoMunicipio column to D_Escola and fills it for listed schools, grouping NIF values
' under the code each group should receive. All groups are joined into one batch of UPDATE
' statements sent in a single SQL.X call.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016003

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 4, 21, 17, 0, 0)
        End Get
    End Property


    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        CriaCampo("CodigoMunicipio", "D_Escola", BDs.DataType.VARCHAR_255, Nothing)

        ' The key is the text written to CodigoMunicipio; the value is a comma-separated NIF list
        ' pasted straight into an IN clause.
        Dim listOfbatches As New Dictionary(Of String, String)
        listOfbatches("113") = "600074137, 600077667, 600074242, 600085210, 600079651"
        listOfbatches("1115") = "600067416, 600070204, 600074307, 600078655, 600079945, 600080021, 600081630, 600083403, 600084400, 600079902, 600079414, 600074340"
        listOfbatches("1105") = "600074366, 600074692, 600074617, 600085325, 600074676, 600074960, 600074951, 600083381, 600082768, 600083217, 600085031"
        listOfbatches("1110") = "600082016, 600079740, 600080161, 600079660, 600079554, 600079732, 600079686, 600085279, 600083772, 600036740"

        Dim new_st As String = String.Empty
        For Each batch In listOfbatches
            ' For key "113" this yields update D_Escola set CodigoMunicipio = '113' where NIF in
            ' (600074137, ...) and CodigoMunicipio is null. The null test leaves any code already
            ' set untouched, so a rerun changes nothing.
            Dim tmp = "update D_Escola set CodigoMunicipio = '{0}' where NIF in ({1}) and CodigoMunicipio is null; ".FormatWith(batch.Key, batch.Value)
            new_st &= tmp
        Next

        ' bd resolves to the Bd property, since Visual Basic names are case-insensitive.
        SQL.X(bd, new_st, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2016.003"
    End Function
End Class
End Namespace
