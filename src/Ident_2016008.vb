' Rewrites the academic year stored inside the JSON of CandidaturaStructure rows by plain text
' replacement, moving AnoLetivo from one year to the next. It runs only when that table exists.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016008

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 06, 21, 16, 00, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2016.008"
    End Function

    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        'Para alterar o ano letivo da nova configuração de candidaturas caso já o tenha feito.
        If VerificaExisteTabela("CandidaturaStructure", "") Then
            ' The match includes the key's quotes and the trailing comma, so only that exact
            ' property is changed. A second run finds nothing left to replace.
            SQL.X(bd, "update CandidaturaStructure set json = replace(json, '""AnoLetivo"":2015,', '""AnoLetivo"":2016,')", SQL.EmptyParam)
        End If

    End Sub
End Class
End Namespace
