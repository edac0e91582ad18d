' Makes sure the table for the OrmLite model ImagensOrmModel.FileCloudConfig exists, using a
' connection from ImagensDataConnection.DBFactory.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Imagens_2026004
    Inherits ImagensHelper
    Implements IUpdateBD

#Region "Propriedades"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return SQL.BdItem.Imagens
        End Get
    End Property

    ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 6, 18, 11, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.004"
    End Function

#End Region

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' CreateTableIfNotExists leaves an existing table as it is, so a repeat run changes
        ' nothing. The Using block closes the connection even if the creation throws.
        Using db = ImagensDataConnection.DBFactory.OpenDbConnection
            db.CreateTableIfNotExists(Of ImagensOrmModel.FileCloudConfig)()
        End Using
    End Sub
End Class
End Namespace
