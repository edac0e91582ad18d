' Adds the central-enrolment endpoint and key columns to D_Escola and fills them for fixed groups
' of schools, identified by NIF and grouped by endpoint. Run passes the school key to the
' inherited MotherRun, and ChildRun holds this step's own work. Everything sits behind a check for
' the endpoint column, so once that column exists a later run changes nothing.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Ident_2016010
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 6, 27, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2016.010"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        If Not VerificaExisteCampoTabela("D_Escola", "EndpointCentralMatriculas") Then

            'escolas que usam a central de matriculas conjunta
            CriaCampo("EndpointCentralMatriculas", "D_Escola", BDs.DataType.VARCHAR_8000, Nothing)
            CriaCampo("AppKey", "D_Escola", BDs.DataType.VARCHAR_8000, Nothing)

            ' Each key is an endpoint and each value is a comma-separated NIF list that goes
            ' straight into an IN clause.
            Dim dic As New Dictionary(Of String, String)

            dic("https://municipio1.example/centralmatriculas") = "600067416, 600070204, 600074307, 600078655, 600079945, 600080021, 600081630, 600083403, 600084400, 600079902, 600079414, 600074340"
            dic("https://municipio2.example/centralmatriculas") = "600074366, 600074692, 600074617, 600085325, 600074676, 600074960, 600074951, 600083381, 600082768, 600083217, 600085031"
            dic("https://municipio3.example/centralmatriculas") = "600082016, 600079740, 600080161, 600079660, 600079554, 600079732, 600079686, 600085279, 600083772, 600036740"

            Dim Sqls As String = String.Empty

            For Each itm In dic
                ' FormatWith puts the endpoint in {0} and the NIF list in {1}. The null test keeps
                ' any school that already has an endpoint, so a NIF listed under two endpoints
                ' would keep the first.
                Sqls = Sqls & ("update D_Escola set EndpointCentralMatriculas = '{0}', AppKey = 'APP_KEY_PLACEHOLDER' where NIF in ({1}) and EndpointCentralMatriculas is null; ".FormatWith(itm.Key, itm.Value))
            Next

            ' All updates go out together as one semicolon-joined batch.
            SQL.X(BdItem.Ident, Sqls, SQL.EmptyParam)

        End If

    End Sub
End Class
End Namespace
