' Creates the DiplomaCertificadoQRCode table from its OrmLite model in the Imagens database. Run
' passes pkEscola to the inherited MotherRun, and the ChildRun override opens a connection from
' ImagensDataConnection.DBFactory.
Imports ServiceStack.OrmLite
Imports LorroTix.ImagensOrmModel
Imports InovarMais
Imports InovarMais.Core.Shared


Namespace LorroTix
Friend Class Imagens_2022001
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 5, 17, 14, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2022.001"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Using Db = ImagensDataConnection.DBFactory.OpenDbConnection()
            ' An existing table is left as it is, so running the step again changes nothing. The
            ' Using block disposes the connection.
            Db.CreateTableIfNotExists(Of DiplomaCertificadoQRCode)()
        End Using
    End Sub

End Class
End Namespace
